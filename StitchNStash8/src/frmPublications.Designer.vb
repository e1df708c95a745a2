Partial Class frmPublications
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPublications))
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.cboCategory = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkExpand = New DevExpress.XtraEditors.CheckEdit()
        Me.tvPublications = New System.Windows.Forms.TreeView()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.chkPublicationActive = New DevExpress.XtraEditors.CheckEdit()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnDeleteFormat = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddFormat = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDeleteSubject = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddSubject = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDeleteAuthor = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddAuthor = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDeleteCategory = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddCategory = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDeletePublisher = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddPublisher = New DevExpress.XtraEditors.SimpleButton()
        Me.btnVendors = New DevExpress.XtraEditors.SimpleButton()
        Me.cboFormat = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboSubject = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLoaned = New FocusedTextBox.FocusedTextBox()
        Me.txtCost = New FocusedTextBox.FocusedTextBox()
        Me.txtDescription = New FocusedTextBox.FocusedTextBox()
        Me.txtDate = New FocusedTextBox.FocusedTextBox()
        Me.txtISBN = New FocusedTextBox.FocusedTextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtTitle2 = New FocusedTextBox.FocusedTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cboVendors = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cboPublisher = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cboAuthor = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtTitle1 = New FocusedTextBox.FocusedTextBox()
        Me.txtStorage = New FocusedTextBox.FocusedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblChart = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboShowFormat = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboShowSubject = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cboShowPublisher = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cboShowCategory = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboShowAuthors = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cboShowView = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tabDetails = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl7 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.tabNotes = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl8 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.XtraScrollableControl9 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnClearNotes = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPaste = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCopyNotes = New DevExpress.XtraEditors.SimpleButton()
        Me.rtfNotes = New System.Windows.Forms.RichTextBox()
        Me.cboConstruction = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraScrollableControl6 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabFront = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.btnPicClear1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPicZoom1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPicOpen1 = New DevExpress.XtraEditors.SimpleButton()
        Me.picPhoto1 = New System.Windows.Forms.PictureBox()
        Me.tabBack = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.btnPicClear2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPicZoom2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPicOpen2 = New DevExpress.XtraEditors.SimpleButton()
        Me.picPhoto2 = New System.Windows.Forms.PictureBox()
        Me.tabImage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.btnPicClear3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPicZoom3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPicOpen3 = New DevExpress.XtraEditors.SimpleButton()
        Me.picPhoto3 = New System.Windows.Forms.PictureBox()
        Me.tabImage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.btnPicClear4 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPicZoom4 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPicOpen4 = New DevExpress.XtraEditors.SimpleButton()
        Me.picPhoto4 = New System.Windows.Forms.PictureBox()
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
        Me.XtraScrollableControl10 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.rtfEdit = New DevExpress.XtraRichEdit.RichEditControl()
        Me.CD1 = New System.Windows.Forms.OpenFileDialog()
        Me.webPrint = New System.Windows.Forms.WebBrowser()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPublicationActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl3.SuspendLayout()
        CType(Me.cboFormat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSubject.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboVendors.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPublisher.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAuthor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.cboShowFormat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowSubject.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowPublisher.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowAuthors.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowView.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tabDetails.SuspendLayout()
        Me.XtraScrollableControl7.SuspendLayout()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        Me.tabNotes.SuspendLayout()
        Me.XtraScrollableControl8.SuspendLayout()
        Me.XtraScrollableControl9.SuspendLayout()
        CType(Me.cboConstruction.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tabImage1.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.picPhoto3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabImage2.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.picPhoto4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tabDetail.SuspendLayout()
        Me.tabSummary.SuspendLayout()
        Me.XtraScrollableControl10.SuspendLayout()
        Me.SuspendLayout()
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        Me.BarAndDockingController1.PropertiesDocking.ViewStyle = DevExpress.XtraBars.Docking2010.Views.DockingViewStyle.Light
        '
        'cboCategory
        '
        Me.cboCategory.Location = New System.Drawing.Point(124, 106)
        Me.cboCategory.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboCategory.Properties.Appearance.Options.UseFont = True
        Me.cboCategory.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboCategory.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCategory.Size = New System.Drawing.Size(249, 22)
        Me.cboCategory.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(9, 109)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 17)
        Me.Label9.TabIndex = 339
        Me.Label9.Text = "Category*:"
        '
        'chkExpand
        '
        Me.chkExpand.EditValue = True
        Me.chkExpand.Location = New System.Drawing.Point(238, 4)
        Me.chkExpand.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkExpand.Name = "chkExpand"
        Me.chkExpand.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExpand.Properties.Appearance.Options.UseFont = True
        Me.chkExpand.Properties.Caption = "Show Details"
        Me.chkExpand.Size = New System.Drawing.Size(143, 20)
        Me.chkExpand.TabIndex = 292
        Me.chkExpand.TabStop = False
        Me.chkExpand.Tag = "6"
        '
        'tvPublications
        '
        Me.tvPublications.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvPublications.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvPublications.ImageIndex = 0
        Me.tvPublications.ImageList = Me.ImageList2
        Me.tvPublications.Location = New System.Drawing.Point(0, 0)
        Me.tvPublications.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tvPublications.Name = "tvPublications"
        Me.tvPublications.SelectedImageIndex = 0
        Me.tvPublications.Size = New System.Drawing.Size(394, 483)
        Me.tvPublications.TabIndex = 328
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.White
        Me.ImageList2.Images.SetKeyName(0, "Inactive12.png")
        Me.ImageList2.Images.SetKeyName(1, "Active12.png")
        Me.ImageList2.Images.SetKeyName(2, "B0.png")
        Me.ImageList2.Images.SetKeyName(3, "B1.png")
        Me.ImageList2.Images.SetKeyName(4, "B2.png")
        Me.ImageList2.Images.SetKeyName(5, "B3.png")
        Me.ImageList2.Images.SetKeyName(6, "B4.png")
        Me.ImageList2.Images.SetKeyName(7, "B5.png")
        Me.ImageList2.Images.SetKeyName(8, "B6.png")
        Me.ImageList2.Images.SetKeyName(9, "B7.png")
        '
        'chkPublicationActive
        '
        Me.chkPublicationActive.EditValue = True
        Me.chkPublicationActive.Location = New System.Drawing.Point(10, 6)
        Me.chkPublicationActive.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkPublicationActive.Name = "chkPublicationActive"
        Me.chkPublicationActive.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkPublicationActive.Properties.Appearance.Options.UseFont = True
        Me.chkPublicationActive.Properties.Caption = "Publication is Active"
        Me.chkPublicationActive.Size = New System.Drawing.Size(215, 22)
        Me.chkPublicationActive.TabIndex = 102
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.btnDeleteFormat)
        Me.XtraScrollableControl3.Controls.Add(Me.btnAddFormat)
        Me.XtraScrollableControl3.Controls.Add(Me.btnDeleteSubject)
        Me.XtraScrollableControl3.Controls.Add(Me.btnAddSubject)
        Me.XtraScrollableControl3.Controls.Add(Me.btnDeleteAuthor)
        Me.XtraScrollableControl3.Controls.Add(Me.btnAddAuthor)
        Me.XtraScrollableControl3.Controls.Add(Me.btnDeleteCategory)
        Me.XtraScrollableControl3.Controls.Add(Me.btnAddCategory)
        Me.XtraScrollableControl3.Controls.Add(Me.btnDeletePublisher)
        Me.XtraScrollableControl3.Controls.Add(Me.btnAddPublisher)
        Me.XtraScrollableControl3.Controls.Add(Me.btnVendors)
        Me.XtraScrollableControl3.Controls.Add(Me.cboFormat)
        Me.XtraScrollableControl3.Controls.Add(Me.Label3)
        Me.XtraScrollableControl3.Controls.Add(Me.cboSubject)
        Me.XtraScrollableControl3.Controls.Add(Me.Label10)
        Me.XtraScrollableControl3.Controls.Add(Me.Label6)
        Me.XtraScrollableControl3.Controls.Add(Me.txtLoaned)
        Me.XtraScrollableControl3.Controls.Add(Me.txtCost)
        Me.XtraScrollableControl3.Controls.Add(Me.txtDescription)
        Me.XtraScrollableControl3.Controls.Add(Me.txtDate)
        Me.XtraScrollableControl3.Controls.Add(Me.txtISBN)
        Me.XtraScrollableControl3.Controls.Add(Me.Label29)
        Me.XtraScrollableControl3.Controls.Add(Me.txtTitle2)
        Me.XtraScrollableControl3.Controls.Add(Me.Label28)
        Me.XtraScrollableControl3.Controls.Add(Me.cboVendors)
        Me.XtraScrollableControl3.Controls.Add(Me.Label12)
        Me.XtraScrollableControl3.Controls.Add(Me.Label5)
        Me.XtraScrollableControl3.Controls.Add(Me.Label21)
        Me.XtraScrollableControl3.Controls.Add(Me.Label11)
        Me.XtraScrollableControl3.Controls.Add(Me.chkPublicationActive)
        Me.XtraScrollableControl3.Controls.Add(Me.Label23)
        Me.XtraScrollableControl3.Controls.Add(Me.cboPublisher)
        Me.XtraScrollableControl3.Controls.Add(Me.Label7)
        Me.XtraScrollableControl3.Controls.Add(Me.cboCategory)
        Me.XtraScrollableControl3.Controls.Add(Me.Label9)
        Me.XtraScrollableControl3.Controls.Add(Me.Label18)
        Me.XtraScrollableControl3.Controls.Add(Me.cboAuthor)
        Me.XtraScrollableControl3.Controls.Add(Me.txtTitle1)
        Me.XtraScrollableControl3.Controls.Add(Me.txtStorage)
        Me.XtraScrollableControl3.Controls.Add(Me.Label13)
        Me.XtraScrollableControl3.Controls.Add(Me.Label2)
        Me.XtraScrollableControl3.Controls.Add(Me.Label4)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(485, 705)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'btnDeleteFormat
        '
        Me.btnDeleteFormat.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnDeleteFormat.Appearance.Options.UseFont = True
        Me.btnDeleteFormat.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnDeleteFormat.ImageOptions.Image = CType(resources.GetObject("btnDeleteFormat.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDeleteFormat.Location = New System.Drawing.Point(427, 242)
        Me.btnDeleteFormat.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnDeleteFormat.Name = "btnDeleteFormat"
        Me.btnDeleteFormat.Size = New System.Drawing.Size(32, 28)
        Me.btnDeleteFormat.TabIndex = 391
        Me.btnDeleteFormat.ToolTip = "Delete Company"
        '
        'btnAddFormat
        '
        Me.btnAddFormat.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnAddFormat.Appearance.Options.UseFont = True
        Me.btnAddFormat.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnAddFormat.ImageOptions.Image = CType(resources.GetObject("btnAddFormat.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAddFormat.Location = New System.Drawing.Point(385, 242)
        Me.btnAddFormat.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnAddFormat.Name = "btnAddFormat"
        Me.btnAddFormat.Size = New System.Drawing.Size(32, 28)
        Me.btnAddFormat.TabIndex = 390
        Me.btnAddFormat.ToolTip = "Add Company"
        '
        'btnDeleteSubject
        '
        Me.btnDeleteSubject.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnDeleteSubject.Appearance.Options.UseFont = True
        Me.btnDeleteSubject.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnDeleteSubject.ImageOptions.Image = CType(resources.GetObject("btnDeleteSubject.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDeleteSubject.Location = New System.Drawing.Point(427, 208)
        Me.btnDeleteSubject.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnDeleteSubject.Name = "btnDeleteSubject"
        Me.btnDeleteSubject.Size = New System.Drawing.Size(32, 28)
        Me.btnDeleteSubject.TabIndex = 389
        Me.btnDeleteSubject.ToolTip = "Delete Company"
        '
        'btnAddSubject
        '
        Me.btnAddSubject.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnAddSubject.Appearance.Options.UseFont = True
        Me.btnAddSubject.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnAddSubject.ImageOptions.Image = CType(resources.GetObject("btnAddSubject.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAddSubject.Location = New System.Drawing.Point(385, 208)
        Me.btnAddSubject.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnAddSubject.Name = "btnAddSubject"
        Me.btnAddSubject.Size = New System.Drawing.Size(32, 28)
        Me.btnAddSubject.TabIndex = 388
        Me.btnAddSubject.ToolTip = "Add Company"
        '
        'btnDeleteAuthor
        '
        Me.btnDeleteAuthor.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnDeleteAuthor.Appearance.Options.UseFont = True
        Me.btnDeleteAuthor.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnDeleteAuthor.ImageOptions.Image = CType(resources.GetObject("btnDeleteAuthor.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDeleteAuthor.Location = New System.Drawing.Point(427, 138)
        Me.btnDeleteAuthor.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnDeleteAuthor.Name = "btnDeleteAuthor"
        Me.btnDeleteAuthor.Size = New System.Drawing.Size(32, 28)
        Me.btnDeleteAuthor.TabIndex = 387
        Me.btnDeleteAuthor.ToolTip = "Delete Color Family"
        '
        'btnAddAuthor
        '
        Me.btnAddAuthor.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnAddAuthor.Appearance.Options.UseFont = True
        Me.btnAddAuthor.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnAddAuthor.ImageOptions.Image = CType(resources.GetObject("btnAddAuthor.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAddAuthor.Location = New System.Drawing.Point(385, 138)
        Me.btnAddAuthor.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnAddAuthor.Name = "btnAddAuthor"
        Me.btnAddAuthor.Size = New System.Drawing.Size(32, 28)
        Me.btnAddAuthor.TabIndex = 386
        Me.btnAddAuthor.ToolTip = "Add Color Family"
        '
        'btnDeleteCategory
        '
        Me.btnDeleteCategory.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnDeleteCategory.Appearance.Options.UseFont = True
        Me.btnDeleteCategory.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnDeleteCategory.ImageOptions.Image = CType(resources.GetObject("btnDeleteCategory.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDeleteCategory.Location = New System.Drawing.Point(427, 104)
        Me.btnDeleteCategory.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnDeleteCategory.Name = "btnDeleteCategory"
        Me.btnDeleteCategory.Size = New System.Drawing.Size(32, 28)
        Me.btnDeleteCategory.TabIndex = 385
        Me.btnDeleteCategory.ToolTip = "Delete Category"
        '
        'btnAddCategory
        '
        Me.btnAddCategory.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnAddCategory.Appearance.Options.UseFont = True
        Me.btnAddCategory.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnAddCategory.ImageOptions.Image = CType(resources.GetObject("btnAddCategory.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAddCategory.Location = New System.Drawing.Point(385, 104)
        Me.btnAddCategory.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnAddCategory.Name = "btnAddCategory"
        Me.btnAddCategory.Size = New System.Drawing.Size(32, 28)
        Me.btnAddCategory.TabIndex = 384
        Me.btnAddCategory.ToolTip = "Add Category"
        '
        'btnDeletePublisher
        '
        Me.btnDeletePublisher.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnDeletePublisher.Appearance.Options.UseFont = True
        Me.btnDeletePublisher.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnDeletePublisher.ImageOptions.Image = CType(resources.GetObject("btnDeletePublisher.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDeletePublisher.Location = New System.Drawing.Point(427, 174)
        Me.btnDeletePublisher.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnDeletePublisher.Name = "btnDeletePublisher"
        Me.btnDeletePublisher.Size = New System.Drawing.Size(32, 28)
        Me.btnDeletePublisher.TabIndex = 383
        Me.btnDeletePublisher.ToolTip = "Delete Company"
        '
        'btnAddPublisher
        '
        Me.btnAddPublisher.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnAddPublisher.Appearance.Options.UseFont = True
        Me.btnAddPublisher.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnAddPublisher.ImageOptions.Image = CType(resources.GetObject("btnAddPublisher.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAddPublisher.Location = New System.Drawing.Point(385, 174)
        Me.btnAddPublisher.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnAddPublisher.Name = "btnAddPublisher"
        Me.btnAddPublisher.Size = New System.Drawing.Size(32, 28)
        Me.btnAddPublisher.TabIndex = 382
        Me.btnAddPublisher.ToolTip = "Add Company"
        '
        'btnVendors
        '
        Me.btnVendors.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnVendors.Appearance.Options.UseFont = True
        Me.btnVendors.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnVendors.ImageOptions.Image = CType(resources.GetObject("btnVendors.ImageOptions.Image"), System.Drawing.Image)
        Me.btnVendors.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnVendors.Location = New System.Drawing.Point(385, 434)
        Me.btnVendors.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnVendors.Name = "btnVendors"
        Me.btnVendors.Size = New System.Drawing.Size(32, 32)
        Me.btnVendors.TabIndex = 381
        Me.btnVendors.ToolTip = "Show Vendors Screen"
        '
        'cboFormat
        '
        Me.cboFormat.Location = New System.Drawing.Point(124, 244)
        Me.cboFormat.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboFormat.Name = "cboFormat"
        Me.cboFormat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboFormat.Properties.Appearance.Options.UseFont = True
        Me.cboFormat.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboFormat.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboFormat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFormat.Size = New System.Drawing.Size(249, 22)
        Me.cboFormat.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(9, 247)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 17)
        Me.Label3.TabIndex = 377
        Me.Label3.Text = "Format*:"
        '
        'cboSubject
        '
        Me.cboSubject.Location = New System.Drawing.Point(124, 210)
        Me.cboSubject.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboSubject.Name = "cboSubject"
        Me.cboSubject.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboSubject.Properties.Appearance.Options.UseFont = True
        Me.cboSubject.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboSubject.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboSubject.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSubject.Size = New System.Drawing.Size(249, 22)
        Me.cboSubject.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(9, 213)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 17)
        Me.Label10.TabIndex = 373
        Me.Label10.Text = "Subject*:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(10, 496)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 17)
        Me.Label6.TabIndex = 307
        Me.Label6.Text = "Description:"
        '
        'txtLoaned
        '
        Me.txtLoaned.CharacterOnly = False
        Me.txtLoaned.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtLoaned.EnterKey = False
        Me.txtLoaned.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtLoaned.Location = New System.Drawing.Point(124, 348)
        Me.txtLoaned.Mandatory = False
        Me.txtLoaned.MandatoryColor = System.Drawing.Color.Empty
        Me.txtLoaned.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtLoaned.Name = "txtLoaned"
        Me.txtLoaned.NumericOnly = False
        Me.txtLoaned.ReplaceApostrophe = True
        Me.txtLoaned.ReplaceChar = True
        Me.txtLoaned.ReplacePeriod = False
        Me.txtLoaned.SelectAllText = False
        Me.txtLoaned.Size = New System.Drawing.Size(251, 24)
        Me.txtLoaned.TabIndex = 11
        '
        'txtCost
        '
        Me.txtCost.CharacterOnly = False
        Me.txtCost.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCost.EnterKey = False
        Me.txtCost.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtCost.Location = New System.Drawing.Point(300, 280)
        Me.txtCost.Mandatory = False
        Me.txtCost.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCost.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.NumericOnly = False
        Me.txtCost.ReplaceApostrophe = True
        Me.txtCost.ReplaceChar = True
        Me.txtCost.ReplacePeriod = False
        Me.txtCost.SelectAllText = False
        Me.txtCost.Size = New System.Drawing.Size(73, 24)
        Me.txtCost.TabIndex = 8
        '
        'txtDescription
        '
        Me.txtDescription.CharacterOnly = False
        Me.txtDescription.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtDescription.EnterKey = False
        Me.txtDescription.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtDescription.Location = New System.Drawing.Point(13, 522)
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
        Me.txtDescription.Size = New System.Drawing.Size(354, 157)
        Me.txtDescription.TabIndex = 14
        '
        'txtDate
        '
        Me.txtDate.CharacterOnly = False
        Me.txtDate.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtDate.EnterKey = False
        Me.txtDate.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtDate.Location = New System.Drawing.Point(122, 279)
        Me.txtDate.Mandatory = False
        Me.txtDate.MandatoryColor = System.Drawing.Color.Empty
        Me.txtDate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.NumericOnly = False
        Me.txtDate.ReplaceApostrophe = True
        Me.txtDate.ReplaceChar = False
        Me.txtDate.ReplacePeriod = False
        Me.txtDate.SelectAllText = False
        Me.txtDate.Size = New System.Drawing.Size(117, 24)
        Me.txtDate.TabIndex = 7
        '
        'txtISBN
        '
        Me.txtISBN.CharacterOnly = False
        Me.txtISBN.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtISBN.EnterKey = False
        Me.txtISBN.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtISBN.Location = New System.Drawing.Point(123, 313)
        Me.txtISBN.Mandatory = False
        Me.txtISBN.MandatoryColor = System.Drawing.Color.Empty
        Me.txtISBN.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtISBN.Name = "txtISBN"
        Me.txtISBN.NumericOnly = False
        Me.txtISBN.ReplaceApostrophe = True
        Me.txtISBN.ReplaceChar = False
        Me.txtISBN.ReplacePeriod = False
        Me.txtISBN.SelectAllText = False
        Me.txtISBN.Size = New System.Drawing.Size(250, 24)
        Me.txtISBN.TabIndex = 10
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(8, 316)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(49, 17)
        Me.Label29.TabIndex = 361
        Me.Label29.Text = "ISBN:"
        '
        'txtTitle2
        '
        Me.txtTitle2.CharacterOnly = False
        Me.txtTitle2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtTitle2.EnterKey = False
        Me.txtTitle2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtTitle2.Location = New System.Drawing.Point(124, 71)
        Me.txtTitle2.Mandatory = False
        Me.txtTitle2.MandatoryColor = System.Drawing.Color.Empty
        Me.txtTitle2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTitle2.Name = "txtTitle2"
        Me.txtTitle2.NumericOnly = False
        Me.txtTitle2.ReplaceApostrophe = True
        Me.txtTitle2.ReplaceChar = False
        Me.txtTitle2.ReplacePeriod = False
        Me.txtTitle2.SelectAllText = False
        Me.txtTitle2.Size = New System.Drawing.Size(249, 24)
        Me.txtTitle2.TabIndex = 1
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(9, 74)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(43, 17)
        Me.Label28.TabIndex = 359
        Me.Label28.Text = "Title:"
        '
        'cboVendors
        '
        Me.cboVendors.Location = New System.Drawing.Point(124, 439)
        Me.cboVendors.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboVendors.Name = "cboVendors"
        Me.cboVendors.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboVendors.Properties.Appearance.Options.UseFont = True
        Me.cboVendors.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboVendors.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboVendors.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboVendors.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboVendors.Size = New System.Drawing.Size(251, 22)
        Me.cboVendors.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(247, 282)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 17)
        Me.Label12.TabIndex = 356
        Me.Label12.Text = "Cost:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(9, 351)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 17)
        Me.Label5.TabIndex = 356
        Me.Label5.Text = "Loaned To:"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Gainsboro
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(51, 478)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(350, 2)
        Me.Label21.TabIndex = 347
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Gainsboro
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(49, 419)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(350, 2)
        Me.Label11.TabIndex = 347
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(10, 442)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(63, 17)
        Me.Label23.TabIndex = 334
        Me.Label23.Text = "Source:"
        '
        'cboPublisher
        '
        Me.cboPublisher.Location = New System.Drawing.Point(124, 176)
        Me.cboPublisher.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboPublisher.Name = "cboPublisher"
        Me.cboPublisher.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboPublisher.Properties.Appearance.Options.UseFont = True
        Me.cboPublisher.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboPublisher.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboPublisher.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPublisher.Size = New System.Drawing.Size(249, 22)
        Me.cboPublisher.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(9, 179)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 17)
        Me.Label7.TabIndex = 345
        Me.Label7.Text = "Publisher*:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(8, 282)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(91, 17)
        Me.Label18.TabIndex = 325
        Me.Label18.Text = "Date/Issue:"
        '
        'cboAuthor
        '
        Me.cboAuthor.Location = New System.Drawing.Point(124, 140)
        Me.cboAuthor.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboAuthor.Name = "cboAuthor"
        Me.cboAuthor.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboAuthor.Properties.Appearance.Options.UseFont = True
        Me.cboAuthor.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboAuthor.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboAuthor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAuthor.Size = New System.Drawing.Size(249, 22)
        Me.cboAuthor.TabIndex = 3
        '
        'txtTitle1
        '
        Me.txtTitle1.CharacterOnly = False
        Me.txtTitle1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtTitle1.EnterKey = False
        Me.txtTitle1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtTitle1.Location = New System.Drawing.Point(124, 38)
        Me.txtTitle1.Mandatory = False
        Me.txtTitle1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtTitle1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTitle1.Name = "txtTitle1"
        Me.txtTitle1.NumericOnly = False
        Me.txtTitle1.ReplaceApostrophe = True
        Me.txtTitle1.ReplaceChar = True
        Me.txtTitle1.ReplacePeriod = False
        Me.txtTitle1.SelectAllText = False
        Me.txtTitle1.Size = New System.Drawing.Size(249, 24)
        Me.txtTitle1.TabIndex = 0
        '
        'txtStorage
        '
        Me.txtStorage.CharacterOnly = False
        Me.txtStorage.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtStorage.EnterKey = False
        Me.txtStorage.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtStorage.Location = New System.Drawing.Point(123, 383)
        Me.txtStorage.Mandatory = False
        Me.txtStorage.MandatoryColor = System.Drawing.Color.Empty
        Me.txtStorage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtStorage.Name = "txtStorage"
        Me.txtStorage.NumericOnly = False
        Me.txtStorage.ReplaceApostrophe = True
        Me.txtStorage.ReplaceChar = False
        Me.txtStorage.ReplacePeriod = False
        Me.txtStorage.SelectAllText = False
        Me.txtStorage.Size = New System.Drawing.Size(252, 24)
        Me.txtStorage.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(9, 41)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 17)
        Me.Label13.TabIndex = 309
        Me.Label13.Text = "Title*:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(9, 386)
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
        Me.Label4.Location = New System.Drawing.Point(9, 143)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 17)
        Me.Label4.TabIndex = 304
        Me.Label4.Text = "Authors*:"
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
        Me.GroupControl3.Location = New System.Drawing.Point(14, 15)
        Me.GroupControl3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(398, 228)
        Me.GroupControl3.TabIndex = 342
        Me.GroupControl3.Text = "Select Publications to Show"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl1.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowFormat)
        Me.XtraScrollableControl1.Controls.Add(Me.Label14)
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowSubject)
        Me.XtraScrollableControl1.Controls.Add(Me.Label20)
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowPublisher)
        Me.XtraScrollableControl1.Controls.Add(Me.Label27)
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowCategory)
        Me.XtraScrollableControl1.Controls.Add(Me.Label1)
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowAuthors)
        Me.XtraScrollableControl1.Controls.Add(Me.Label25)
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowView)
        Me.XtraScrollableControl1.Controls.Add(Me.Label8)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(394, 201)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'cboShowFormat
        '
        Me.cboShowFormat.EditValue = ""
        Me.cboShowFormat.Location = New System.Drawing.Point(113, 157)
        Me.cboShowFormat.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowFormat.Name = "cboShowFormat"
        Me.cboShowFormat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowFormat.Properties.Appearance.Options.UseFont = True
        Me.cboShowFormat.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowFormat.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowFormat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowFormat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowFormat.Size = New System.Drawing.Size(270, 22)
        Me.cboShowFormat.TabIndex = 359
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(14, 160)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 17)
        Me.Label14.TabIndex = 358
        Me.Label14.Text = "Format:"
        '
        'cboShowSubject
        '
        Me.cboShowSubject.EditValue = ""
        Me.cboShowSubject.Location = New System.Drawing.Point(113, 127)
        Me.cboShowSubject.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowSubject.Name = "cboShowSubject"
        Me.cboShowSubject.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowSubject.Properties.Appearance.Options.UseFont = True
        Me.cboShowSubject.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowSubject.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowSubject.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowSubject.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowSubject.Size = New System.Drawing.Size(270, 22)
        Me.cboShowSubject.TabIndex = 357
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(14, 130)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(68, 17)
        Me.Label20.TabIndex = 356
        Me.Label20.Text = "Subject:"
        '
        'cboShowPublisher
        '
        Me.cboShowPublisher.EditValue = ""
        Me.cboShowPublisher.Location = New System.Drawing.Point(114, 97)
        Me.cboShowPublisher.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowPublisher.Name = "cboShowPublisher"
        Me.cboShowPublisher.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowPublisher.Properties.Appearance.Options.UseFont = True
        Me.cboShowPublisher.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowPublisher.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowPublisher.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowPublisher.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowPublisher.Size = New System.Drawing.Size(270, 22)
        Me.cboShowPublisher.TabIndex = 355
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(15, 100)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(77, 17)
        Me.Label27.TabIndex = 354
        Me.Label27.Text = "Publisher:"
        '
        'cboShowCategory
        '
        Me.cboShowCategory.EditValue = ""
        Me.cboShowCategory.Location = New System.Drawing.Point(114, 36)
        Me.cboShowCategory.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowCategory.Name = "cboShowCategory"
        Me.cboShowCategory.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowCategory.Properties.Appearance.Options.UseFont = True
        Me.cboShowCategory.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowCategory.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowCategory.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowCategory.Size = New System.Drawing.Size(270, 22)
        Me.cboShowCategory.TabIndex = 353
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(15, 39)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 17)
        Me.Label1.TabIndex = 352
        Me.Label1.Text = "Category:"
        '
        'cboShowAuthors
        '
        Me.cboShowAuthors.EditValue = ""
        Me.cboShowAuthors.Location = New System.Drawing.Point(113, 66)
        Me.cboShowAuthors.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowAuthors.Name = "cboShowAuthors"
        Me.cboShowAuthors.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowAuthors.Properties.Appearance.Options.UseFont = True
        Me.cboShowAuthors.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowAuthors.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowAuthors.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowAuthors.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowAuthors.Size = New System.Drawing.Size(270, 22)
        Me.cboShowAuthors.TabIndex = 351
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(14, 69)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(63, 17)
        Me.Label25.TabIndex = 350
        Me.Label25.Text = "Author:"
        '
        'cboShowView
        '
        Me.cboShowView.EditValue = ""
        Me.cboShowView.Location = New System.Drawing.Point(114, 6)
        Me.cboShowView.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowView.Name = "cboShowView"
        Me.cboShowView.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowView.Properties.Appearance.Options.UseFont = True
        Me.cboShowView.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowView.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowView.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowView.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowView.Size = New System.Drawing.Size(269, 22)
        Me.cboShowView.TabIndex = 349
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(14, 9)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 17)
        Me.Label8.TabIndex = 348
        Me.Label8.Text = "View:"
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.Appearance.Options.UseFont = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl5)
        Me.GroupControl1.Controls.Add(Me.chkExpand)
        Me.GroupControl1.Location = New System.Drawing.Point(14, 264)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(398, 510)
        Me.GroupControl1.TabIndex = 341
        Me.GroupControl1.Text = "Publications"
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl5.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl5.Controls.Add(Me.tvPublications)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(394, 483)
        Me.XtraScrollableControl5.TabIndex = 0
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabControl1.Appearance.Options.UseFont = True
        Me.XtraTabControl1.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabControl1.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabControl1.Location = New System.Drawing.Point(433, 15)
        Me.XtraTabControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabDetails
        Me.XtraTabControl1.Size = New System.Drawing.Size(491, 759)
        Me.XtraTabControl1.TabIndex = 344
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabDetails, Me.tabNotes})
        '
        'tabDetails
        '
        Me.tabDetails.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDetails.Appearance.Header.Options.UseFont = True
        Me.tabDetails.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDetails.Appearance.HeaderActive.Options.UseFont = True
        Me.tabDetails.Controls.Add(Me.XtraScrollableControl7)
        Me.tabDetails.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Size = New System.Drawing.Size(489, 729)
        Me.tabDetails.Text = "Details"
        '
        'XtraScrollableControl7
        '
        Me.XtraScrollableControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl7.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl7.Controls.Add(Me.GroupControl9)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.XtraScrollableControl7.Size = New System.Drawing.Size(489, 729)
        Me.XtraScrollableControl7.TabIndex = 330
        '
        'GroupControl9
        '
        Me.GroupControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl9.Appearance.Options.UseBackColor = True
        Me.GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl9.AppearanceCaption.Options.UseFont = True
        Me.GroupControl9.Controls.Add(Me.XtraScrollableControl3)
        Me.GroupControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl9.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl9.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(489, 729)
        Me.GroupControl9.TabIndex = 15
        '
        'tabNotes
        '
        Me.tabNotes.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabNotes.Appearance.Header.Options.UseFont = True
        Me.tabNotes.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabNotes.Appearance.HeaderActive.Options.UseFont = True
        Me.tabNotes.Controls.Add(Me.XtraScrollableControl8)
        Me.tabNotes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Size = New System.Drawing.Size(489, 729)
        Me.tabNotes.Text = "Notes"
        '
        'XtraScrollableControl8
        '
        Me.XtraScrollableControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl8.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl8.Controls.Add(Me.XtraScrollableControl9)
        Me.XtraScrollableControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl8.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl8.Name = "XtraScrollableControl8"
        Me.XtraScrollableControl8.Size = New System.Drawing.Size(489, 729)
        Me.XtraScrollableControl8.TabIndex = 331
        '
        'XtraScrollableControl9
        '
        Me.XtraScrollableControl9.Controls.Add(Me.btnClearNotes)
        Me.XtraScrollableControl9.Controls.Add(Me.btnPaste)
        Me.XtraScrollableControl9.Controls.Add(Me.btnCopyNotes)
        Me.XtraScrollableControl9.Controls.Add(Me.rtfNotes)
        Me.XtraScrollableControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl9.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(489, 729)
        Me.XtraScrollableControl9.TabIndex = 0
        '
        'btnClearNotes
        '
        Me.btnClearNotes.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnClearNotes.Appearance.Options.UseFont = True
        Me.btnClearNotes.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnClearNotes.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClearNotes.Location = New System.Drawing.Point(375, 14)
        Me.btnClearNotes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnClearNotes.Name = "btnClearNotes"
        Me.btnClearNotes.Size = New System.Drawing.Size(35, 35)
        Me.btnClearNotes.TabIndex = 368
        Me.btnClearNotes.ToolTip = "Clear"
        '
        'btnPaste
        '
        Me.btnPaste.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPaste.Appearance.Options.UseFont = True
        Me.btnPaste.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPaste.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPaste.Location = New System.Drawing.Point(329, 14)
        Me.btnPaste.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(35, 35)
        Me.btnPaste.TabIndex = 367
        Me.btnPaste.ToolTip = "Paste"
        '
        'btnCopyNotes
        '
        Me.btnCopyNotes.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnCopyNotes.Appearance.Options.UseFont = True
        Me.btnCopyNotes.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnCopyNotes.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnCopyNotes.Location = New System.Drawing.Point(284, 14)
        Me.btnCopyNotes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnCopyNotes.Name = "btnCopyNotes"
        Me.btnCopyNotes.Size = New System.Drawing.Size(35, 35)
        Me.btnCopyNotes.TabIndex = 369
        Me.btnCopyNotes.ToolTip = "Copy"
        '
        'rtfNotes
        '
        Me.rtfNotes.BackColor = System.Drawing.Color.White
        Me.rtfNotes.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.rtfNotes.Location = New System.Drawing.Point(18, 62)
        Me.rtfNotes.Name = "rtfNotes"
        Me.rtfNotes.Size = New System.Drawing.Size(423, 648)
        Me.rtfNotes.TabIndex = 112
        Me.rtfNotes.Text = ""
        '
        'cboConstruction
        '
        Me.cboConstruction.Location = New System.Drawing.Point(85, 83)
        Me.cboConstruction.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboConstruction.Name = "cboConstruction"
        Me.cboConstruction.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboConstruction.Properties.Appearance.Options.UseFont = True
        Me.cboConstruction.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboConstruction.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboConstruction.Size = New System.Drawing.Size(237, 24)
        Me.cboConstruction.TabIndex = 312
        '
        'XtraScrollableControl6
        '
        Me.XtraScrollableControl6.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl6.Controls.Add(Me.GroupControl3)
        Me.XtraScrollableControl6.Controls.Add(Me.GroupControl1)
        Me.XtraScrollableControl6.Controls.Add(Me.XtraTabControl1)
        Me.XtraScrollableControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl6.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl6.Name = "XtraScrollableControl6"
        Me.XtraScrollableControl6.Size = New System.Drawing.Size(1440, 818)
        Me.XtraScrollableControl6.TabIndex = 345
        '
        'tabAll
        '
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(943, 15)
        Me.tabAll.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabFront
        Me.tabAll.Size = New System.Drawing.Size(485, 759)
        Me.tabAll.TabIndex = 345
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabFront, Me.tabBack, Me.tabImage1, Me.tabImage2})
        '
        'tabFront
        '
        Me.tabFront.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabFront.Appearance.Header.Options.UseFont = True
        Me.tabFront.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabFront.Appearance.HeaderActive.Options.UseFont = True
        Me.tabFront.Controls.Add(Me.XtraScrollableControl2)
        Me.tabFront.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabFront.Name = "tabFront"
        Me.tabFront.Size = New System.Drawing.Size(483, 729)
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
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(483, 729)
        Me.XtraScrollableControl2.TabIndex = 330
        '
        'GroupControl8
        '
        Me.GroupControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl8.Appearance.Options.UseBackColor = True
        Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl8.AppearanceCaption.Options.UseFont = True
        Me.GroupControl8.Controls.Add(Me.btnPicClear1)
        Me.GroupControl8.Controls.Add(Me.btnPicZoom1)
        Me.GroupControl8.Controls.Add(Me.btnPicOpen1)
        Me.GroupControl8.Controls.Add(Me.picPhoto1)
        Me.GroupControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl8.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(483, 729)
        Me.GroupControl8.TabIndex = 15
        '
        'btnPicClear1
        '
        Me.btnPicClear1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicClear1.Appearance.Options.UseFont = True
        Me.btnPicClear1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicClear1.ImageOptions.Image = CType(resources.GetObject("btnPicClear1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicClear1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPicClear1.Location = New System.Drawing.Point(350, 18)
        Me.btnPicClear1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicClear1.Name = "btnPicClear1"
        Me.btnPicClear1.Size = New System.Drawing.Size(32, 32)
        Me.btnPicClear1.TabIndex = 362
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
        Me.btnPicZoom1.Location = New System.Drawing.Point(391, 18)
        Me.btnPicZoom1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicZoom1.Name = "btnPicZoom1"
        Me.btnPicZoom1.Size = New System.Drawing.Size(32, 32)
        Me.btnPicZoom1.TabIndex = 361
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
        Me.btnPicOpen1.Location = New System.Drawing.Point(308, 18)
        Me.btnPicOpen1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicOpen1.Name = "btnPicOpen1"
        Me.btnPicOpen1.Size = New System.Drawing.Size(32, 32)
        Me.btnPicOpen1.TabIndex = 363
        Me.btnPicOpen1.Tag = "1"
        Me.btnPicOpen1.ToolTip = "Open"
        '
        'picPhoto1
        '
        Me.picPhoto1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPhoto1.Location = New System.Drawing.Point(27, 64)
        Me.picPhoto1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picPhoto1.Name = "picPhoto1"
        Me.picPhoto1.Size = New System.Drawing.Size(422, 646)
        Me.picPhoto1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto1.TabIndex = 1
        Me.picPhoto1.TabStop = False
        '
        'tabBack
        '
        Me.tabBack.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabBack.Appearance.Header.Options.UseFont = True
        Me.tabBack.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabBack.Appearance.HeaderActive.Options.UseFont = True
        Me.tabBack.Controls.Add(Me.XtraScrollableControl4)
        Me.tabBack.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabBack.Name = "tabBack"
        Me.tabBack.Size = New System.Drawing.Size(483, 729)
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
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(483, 729)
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
        Me.GroupControl6.Size = New System.Drawing.Size(483, 729)
        Me.GroupControl6.TabIndex = 16
        '
        'btnPicClear2
        '
        Me.btnPicClear2.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicClear2.Appearance.Options.UseFont = True
        Me.btnPicClear2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicClear2.ImageOptions.Image = CType(resources.GetObject("btnPicClear2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicClear2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPicClear2.Location = New System.Drawing.Point(350, 18)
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
        Me.btnPicZoom2.Location = New System.Drawing.Point(391, 18)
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
        Me.btnPicOpen2.Location = New System.Drawing.Point(308, 18)
        Me.btnPicOpen2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicOpen2.Name = "btnPicOpen2"
        Me.btnPicOpen2.Size = New System.Drawing.Size(32, 32)
        Me.btnPicOpen2.TabIndex = 363
        Me.btnPicOpen2.Tag = "2"
        Me.btnPicOpen2.ToolTip = "Open"
        '
        'picPhoto2
        '
        Me.picPhoto2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPhoto2.Location = New System.Drawing.Point(27, 64)
        Me.picPhoto2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picPhoto2.Name = "picPhoto2"
        Me.picPhoto2.Size = New System.Drawing.Size(422, 646)
        Me.picPhoto2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto2.TabIndex = 86
        Me.picPhoto2.TabStop = False
        '
        'tabImage1
        '
        Me.tabImage1.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabImage1.Appearance.Header.Options.UseFont = True
        Me.tabImage1.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabImage1.Appearance.HeaderActive.Options.UseFont = True
        Me.tabImage1.Controls.Add(Me.GroupControl4)
        Me.tabImage1.Name = "tabImage1"
        Me.tabImage1.Size = New System.Drawing.Size(483, 729)
        Me.tabImage1.Text = "Image"
        '
        'GroupControl4
        '
        Me.GroupControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl4.Appearance.Options.UseBackColor = True
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.btnPicClear3)
        Me.GroupControl4.Controls.Add(Me.btnPicZoom3)
        Me.GroupControl4.Controls.Add(Me.btnPicOpen3)
        Me.GroupControl4.Controls.Add(Me.picPhoto3)
        Me.GroupControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl4.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(483, 729)
        Me.GroupControl4.TabIndex = 16
        '
        'btnPicClear3
        '
        Me.btnPicClear3.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicClear3.Appearance.Options.UseFont = True
        Me.btnPicClear3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicClear3.ImageOptions.Image = CType(resources.GetObject("btnPicClear3.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicClear3.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPicClear3.Location = New System.Drawing.Point(350, 18)
        Me.btnPicClear3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicClear3.Name = "btnPicClear3"
        Me.btnPicClear3.Size = New System.Drawing.Size(32, 32)
        Me.btnPicClear3.TabIndex = 362
        Me.btnPicClear3.Tag = "3"
        Me.btnPicClear3.ToolTip = "Clear"
        '
        'btnPicZoom3
        '
        Me.btnPicZoom3.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicZoom3.Appearance.Options.UseFont = True
        Me.btnPicZoom3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicZoom3.ImageOptions.Image = CType(resources.GetObject("btnPicZoom3.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicZoom3.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPicZoom3.Location = New System.Drawing.Point(391, 18)
        Me.btnPicZoom3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicZoom3.Name = "btnPicZoom3"
        Me.btnPicZoom3.Size = New System.Drawing.Size(32, 32)
        Me.btnPicZoom3.TabIndex = 361
        Me.btnPicZoom3.Tag = "3"
        Me.btnPicZoom3.ToolTip = "Zoom"
        '
        'btnPicOpen3
        '
        Me.btnPicOpen3.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicOpen3.Appearance.Options.UseFont = True
        Me.btnPicOpen3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicOpen3.ImageOptions.Image = CType(resources.GetObject("btnPicOpen3.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicOpen3.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPicOpen3.Location = New System.Drawing.Point(308, 18)
        Me.btnPicOpen3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicOpen3.Name = "btnPicOpen3"
        Me.btnPicOpen3.Size = New System.Drawing.Size(32, 32)
        Me.btnPicOpen3.TabIndex = 363
        Me.btnPicOpen3.Tag = "3"
        Me.btnPicOpen3.ToolTip = "Open"
        '
        'picPhoto3
        '
        Me.picPhoto3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPhoto3.Location = New System.Drawing.Point(27, 64)
        Me.picPhoto3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picPhoto3.Name = "picPhoto3"
        Me.picPhoto3.Size = New System.Drawing.Size(422, 646)
        Me.picPhoto3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto3.TabIndex = 1
        Me.picPhoto3.TabStop = False
        '
        'tabImage2
        '
        Me.tabImage2.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabImage2.Appearance.Header.Options.UseFont = True
        Me.tabImage2.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabImage2.Appearance.HeaderActive.Options.UseFont = True
        Me.tabImage2.Controls.Add(Me.GroupControl5)
        Me.tabImage2.Name = "tabImage2"
        Me.tabImage2.Size = New System.Drawing.Size(483, 729)
        Me.tabImage2.Text = "Image"
        '
        'GroupControl5
        '
        Me.GroupControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl5.Appearance.Options.UseBackColor = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.btnPicClear4)
        Me.GroupControl5.Controls.Add(Me.btnPicZoom4)
        Me.GroupControl5.Controls.Add(Me.btnPicOpen4)
        Me.GroupControl5.Controls.Add(Me.picPhoto4)
        Me.GroupControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl5.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(483, 729)
        Me.GroupControl5.TabIndex = 16
        '
        'btnPicClear4
        '
        Me.btnPicClear4.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicClear4.Appearance.Options.UseFont = True
        Me.btnPicClear4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicClear4.ImageOptions.Image = CType(resources.GetObject("btnPicClear4.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicClear4.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPicClear4.Location = New System.Drawing.Point(350, 18)
        Me.btnPicClear4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicClear4.Name = "btnPicClear4"
        Me.btnPicClear4.Size = New System.Drawing.Size(32, 32)
        Me.btnPicClear4.TabIndex = 362
        Me.btnPicClear4.Tag = "4"
        Me.btnPicClear4.ToolTip = "Clear"
        '
        'btnPicZoom4
        '
        Me.btnPicZoom4.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicZoom4.Appearance.Options.UseFont = True
        Me.btnPicZoom4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicZoom4.ImageOptions.Image = CType(resources.GetObject("btnPicZoom4.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicZoom4.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPicZoom4.Location = New System.Drawing.Point(391, 18)
        Me.btnPicZoom4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicZoom4.Name = "btnPicZoom4"
        Me.btnPicZoom4.Size = New System.Drawing.Size(32, 32)
        Me.btnPicZoom4.TabIndex = 361
        Me.btnPicZoom4.Tag = "4"
        Me.btnPicZoom4.ToolTip = "Zoom"
        '
        'btnPicOpen4
        '
        Me.btnPicOpen4.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicOpen4.Appearance.Options.UseFont = True
        Me.btnPicOpen4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicOpen4.ImageOptions.Image = CType(resources.GetObject("btnPicOpen4.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicOpen4.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPicOpen4.Location = New System.Drawing.Point(308, 18)
        Me.btnPicOpen4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicOpen4.Name = "btnPicOpen4"
        Me.btnPicOpen4.Size = New System.Drawing.Size(32, 32)
        Me.btnPicOpen4.TabIndex = 363
        Me.btnPicOpen4.Tag = "4"
        Me.btnPicOpen4.ToolTip = "Open"
        '
        'picPhoto4
        '
        Me.picPhoto4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPhoto4.Location = New System.Drawing.Point(27, 64)
        Me.picPhoto4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picPhoto4.Name = "picPhoto4"
        Me.picPhoto4.Size = New System.Drawing.Size(422, 646)
        Me.picPhoto4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto4.TabIndex = 1
        Me.picPhoto4.TabStop = False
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
        Me.barDockControlTop.Size = New System.Drawing.Size(1442, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 897)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1442, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 848)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1442, 49)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 848)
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
        Me.tabMain.Size = New System.Drawing.Size(1442, 848)
        Me.tabMain.TabIndex = 375
        Me.tabMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabDetail, Me.tabSummary})
        '
        'tabDetail
        '
        Me.tabDetail.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabDetail.Appearance.Header.Options.UseFont = True
        Me.tabDetail.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabDetail.Appearance.HeaderActive.Options.UseFont = True
        Me.tabDetail.Controls.Add(Me.XtraScrollableControl6)
        Me.tabDetail.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.Size = New System.Drawing.Size(1440, 818)
        Me.tabDetail.Text = "Details"
        '
        'tabSummary
        '
        Me.tabSummary.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSummary.Appearance.Header.Options.UseFont = True
        Me.tabSummary.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabSummary.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSummary.Controls.Add(Me.XtraScrollableControl10)
        Me.tabSummary.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(1440, 818)
        Me.tabSummary.Text = "Summary"
        '
        'XtraScrollableControl10
        '
        Me.XtraScrollableControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl10.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl10.Controls.Add(Me.webPrint)
        Me.XtraScrollableControl10.Controls.Add(Me.rtfEdit)
        Me.XtraScrollableControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl10.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl10.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl10.Name = "XtraScrollableControl10"
        Me.XtraScrollableControl10.Size = New System.Drawing.Size(1440, 818)
        Me.XtraScrollableControl10.TabIndex = 331
        '
        'rtfEdit
        '
        Me.rtfEdit.Location = New System.Drawing.Point(1112, 14)
        Me.rtfEdit.MenuManager = Me.BarManager1
        Me.rtfEdit.Name = "rtfEdit"
        Me.rtfEdit.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfEdit.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfEdit.Size = New System.Drawing.Size(292, 309)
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
        Me.webPrint.Size = New System.Drawing.Size(1440, 818)
        Me.webPrint.TabIndex = 376
        '
        'frmPublications
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1442, 897)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MinimizeBox = False
        Me.Name = "frmPublications"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Publications"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPublicationActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        CType(Me.cboFormat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSubject.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboVendors.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPublisher.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAuthor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.cboShowFormat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowSubject.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowPublisher.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowAuthors.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowView.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tabDetails.ResumeLayout(False)
        Me.XtraScrollableControl7.ResumeLayout(False)
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        Me.tabNotes.ResumeLayout(False)
        Me.XtraScrollableControl8.ResumeLayout(False)
        Me.XtraScrollableControl9.ResumeLayout(False)
        CType(Me.cboConstruction.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.tabImage1.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.picPhoto3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabImage2.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.picPhoto4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tabDetail.ResumeLayout(False)
        Me.tabSummary.ResumeLayout(False)
        Me.XtraScrollableControl10.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
