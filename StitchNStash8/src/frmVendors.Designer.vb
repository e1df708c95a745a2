<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVendors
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVendors))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.chkShowAllVendors = New DevExpress.XtraEditors.CheckEdit()
        Me.lstVendors = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.chkVendorActive = New DevExpress.XtraEditors.CheckEdit()
        Me.txtEmail = New FocusedTextBox.FocusedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtDateEntered = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtURL = New FocusedTextBox.FocusedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtContactName = New FocusedTextBox.FocusedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFax = New FocusedTextBox.FocusedTextBox()
        Me.txtVendorName = New FocusedTextBox.FocusedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTelephone = New FocusedTextBox.FocusedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCountry = New FocusedTextBox.FocusedTextBox()
        Me.txtCity = New FocusedTextBox.FocusedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtZip = New FocusedTextBox.FocusedTextBox()
        Me.txtAddress1 = New FocusedTextBox.FocusedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtState = New FocusedTextBox.FocusedTextBox()
        Me.txtAddress2 = New FocusedTextBox.FocusedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Help = New DevExpress.XtraBars.Bar()
        Me.btnNew = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuReport = New DevExpress.XtraBars.BarSubItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrintAll = New DevExpress.XtraBars.BarButtonItem()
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
        Me.rtfEdit = New DevExpress.XtraRichEdit.RichEditControl()
        Me.webPrint = New System.Windows.Forms.WebBrowser()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.chkShowAllVendors.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.chkVendorActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl3.SuspendLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tabDetails.SuspendLayout()
        Me.tabSummary.SuspendLayout()
        Me.XtraScrollableControl9.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl2)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 22)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(351, 550)
        Me.GroupControl1.TabIndex = 83
        Me.GroupControl1.Text = "Sources"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.chkShowAllVendors)
        Me.XtraScrollableControl2.Controls.Add(Me.lstVendors)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(347, 523)
        Me.XtraScrollableControl2.TabIndex = 0
        '
        'chkShowAllVendors
        '
        Me.chkShowAllVendors.EditValue = True
        Me.chkShowAllVendors.Location = New System.Drawing.Point(9, 5)
        Me.chkShowAllVendors.Name = "chkShowAllVendors"
        Me.chkShowAllVendors.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowAllVendors.Properties.Appearance.Options.UseFont = True
        Me.chkShowAllVendors.Properties.Caption = "Show All Sources"
        Me.chkShowAllVendors.Size = New System.Drawing.Size(159, 20)
        Me.chkShowAllVendors.TabIndex = 298
        '
        'lstVendors
        '
        Me.lstVendors.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstVendors.Appearance.Options.UseFont = True
        Me.lstVendors.ImageList = Me.ImageList1
        Me.lstVendors.Location = New System.Drawing.Point(9, 35)
        Me.lstVendors.Name = "lstVendors"
        Me.lstVendors.Size = New System.Drawing.Size(320, 472)
        Me.lstVendors.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.lstVendors.TabIndex = 299
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        Me.ImageList1.Images.SetKeyName(0, "Inactive12.png")
        Me.ImageList1.Images.SetKeyName(1, "Active12.png")
        '
        'GroupControl4
        '
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.txtNotes)
        Me.GroupControl4.Location = New System.Drawing.Point(385, 443)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(528, 131)
        Me.GroupControl4.TabIndex = 87
        Me.GroupControl4.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Location = New System.Drawing.Point(2, 25)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(524, 104)
        Me.txtNotes.TabIndex = 13
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl1)
        Me.GroupControl2.Location = New System.Drawing.Point(385, 22)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(528, 406)
        Me.GroupControl2.TabIndex = 84
        Me.GroupControl2.Text = "Source Information"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl1.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl1.Controls.Add(Me.chkVendorActive)
        Me.XtraScrollableControl1.Controls.Add(Me.txtEmail)
        Me.XtraScrollableControl1.Controls.Add(Me.Label12)
        Me.XtraScrollableControl1.Controls.Add(Me.dtDateEntered)
        Me.XtraScrollableControl1.Controls.Add(Me.Label13)
        Me.XtraScrollableControl1.Controls.Add(Me.Label11)
        Me.XtraScrollableControl1.Controls.Add(Me.Label15)
        Me.XtraScrollableControl1.Controls.Add(Me.Label7)
        Me.XtraScrollableControl1.Controls.Add(Me.txtURL)
        Me.XtraScrollableControl1.Controls.Add(Me.Label6)
        Me.XtraScrollableControl1.Controls.Add(Me.txtContactName)
        Me.XtraScrollableControl1.Controls.Add(Me.Label3)
        Me.XtraScrollableControl1.Controls.Add(Me.txtFax)
        Me.XtraScrollableControl1.Controls.Add(Me.txtVendorName)
        Me.XtraScrollableControl1.Controls.Add(Me.Label1)
        Me.XtraScrollableControl1.Controls.Add(Me.txtTelephone)
        Me.XtraScrollableControl1.Controls.Add(Me.Label10)
        Me.XtraScrollableControl1.Controls.Add(Me.txtCountry)
        Me.XtraScrollableControl1.Controls.Add(Me.txtCity)
        Me.XtraScrollableControl1.Controls.Add(Me.Label8)
        Me.XtraScrollableControl1.Controls.Add(Me.txtZip)
        Me.XtraScrollableControl1.Controls.Add(Me.txtAddress1)
        Me.XtraScrollableControl1.Controls.Add(Me.Label4)
        Me.XtraScrollableControl1.Controls.Add(Me.Label9)
        Me.XtraScrollableControl1.Controls.Add(Me.txtState)
        Me.XtraScrollableControl1.Controls.Add(Me.txtAddress2)
        Me.XtraScrollableControl1.Controls.Add(Me.Label5)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(524, 379)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'chkVendorActive
        '
        Me.chkVendorActive.EditValue = True
        Me.chkVendorActive.Location = New System.Drawing.Point(18, 328)
        Me.chkVendorActive.Name = "chkVendorActive"
        Me.chkVendorActive.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVendorActive.Properties.Appearance.Options.UseFont = True
        Me.chkVendorActive.Properties.Caption = "Source is Active"
        Me.chkVendorActive.Size = New System.Drawing.Size(153, 20)
        Me.chkVendorActive.TabIndex = 297
        '
        'txtEmail
        '
        Me.txtEmail.CharacterOnly = False
        Me.txtEmail.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtEmail.EnterKey = False
        Me.txtEmail.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(105, 249)
        Me.txtEmail.Mandatory = False
        Me.txtEmail.MandatoryColor = System.Drawing.Color.Empty
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.NumericOnly = False
        Me.txtEmail.ReplaceApostrophe = True
        Me.txtEmail.ReplaceChar = False
        Me.txtEmail.ReplacePeriod = False
        Me.txtEmail.SelectAllText = False
        Me.txtEmail.Size = New System.Drawing.Size(194, 24)
        Me.txtEmail.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(297, 217)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 17)
        Me.Label12.TabIndex = 126
        Me.Label12.Text = "Fax:"
        '
        'dtDateEntered
        '
        Me.dtDateEntered.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDateEntered.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDateEntered.Location = New System.Drawing.Point(387, 249)
        Me.dtDateEntered.Name = "dtDateEntered"
        Me.dtDateEntered.Size = New System.Drawing.Size(118, 24)
        Me.dtDateEntered.TabIndex = 14
        Me.dtDateEntered.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(15, 54)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 17)
        Me.Label13.TabIndex = 127
        Me.Label13.Text = "Contact:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(15, 185)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 17)
        Me.Label11.TabIndex = 125
        Me.Label11.Text = "Country:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(336, 252)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 17)
        Me.Label15.TabIndex = 143
        Me.Label15.Text = "Date:"
        Me.Label15.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(15, 249)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 17)
        Me.Label7.TabIndex = 123
        Me.Label7.Text = "Email:"
        '
        'txtURL
        '
        Me.txtURL.CharacterOnly = False
        Me.txtURL.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtURL.EnterKey = False
        Me.txtURL.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtURL.Location = New System.Drawing.Point(104, 282)
        Me.txtURL.Mandatory = False
        Me.txtURL.MandatoryColor = System.Drawing.Color.Empty
        Me.txtURL.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.NumericOnly = False
        Me.txtURL.ReplaceApostrophe = True
        Me.txtURL.ReplaceChar = False
        Me.txtURL.ReplacePeriod = False
        Me.txtURL.SelectAllText = False
        Me.txtURL.Size = New System.Drawing.Size(400, 24)
        Me.txtURL.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(15, 217)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 17)
        Me.Label6.TabIndex = 122
        Me.Label6.Text = "Telephone:"
        '
        'txtContactName
        '
        Me.txtContactName.CharacterOnly = False
        Me.txtContactName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtContactName.EnterKey = False
        Me.txtContactName.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactName.Location = New System.Drawing.Point(105, 51)
        Me.txtContactName.Mandatory = False
        Me.txtContactName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtContactName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.NumericOnly = False
        Me.txtContactName.ReplaceApostrophe = True
        Me.txtContactName.ReplaceChar = False
        Me.txtContactName.ReplacePeriod = False
        Me.txtContactName.SelectAllText = False
        Me.txtContactName.Size = New System.Drawing.Size(400, 24)
        Me.txtContactName.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(15, 85)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 17)
        Me.Label3.TabIndex = 117
        Me.Label3.Text = "Address:"
        '
        'txtFax
        '
        Me.txtFax.CharacterOnly = False
        Me.txtFax.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtFax.EnterKey = False
        Me.txtFax.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.Location = New System.Drawing.Point(338, 212)
        Me.txtFax.Mandatory = False
        Me.txtFax.MandatoryColor = System.Drawing.Color.Empty
        Me.txtFax.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.NumericOnly = False
        Me.txtFax.ReplaceApostrophe = True
        Me.txtFax.ReplaceChar = False
        Me.txtFax.ReplacePeriod = False
        Me.txtFax.SelectAllText = False
        Me.txtFax.Size = New System.Drawing.Size(167, 24)
        Me.txtFax.TabIndex = 10
        '
        'txtVendorName
        '
        Me.txtVendorName.CharacterOnly = False
        Me.txtVendorName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtVendorName.EnterKey = False
        Me.txtVendorName.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorName.Location = New System.Drawing.Point(105, 20)
        Me.txtVendorName.Mandatory = False
        Me.txtVendorName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtVendorName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtVendorName.Name = "txtVendorName"
        Me.txtVendorName.NumericOnly = False
        Me.txtVendorName.ReplaceApostrophe = True
        Me.txtVendorName.ReplaceChar = True
        Me.txtVendorName.ReplacePeriod = False
        Me.txtVendorName.SelectAllText = False
        Me.txtVendorName.Size = New System.Drawing.Size(400, 24)
        Me.txtVendorName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(15, 23)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 17)
        Me.Label1.TabIndex = 115
        Me.Label1.Text = "Name:"
        '
        'txtTelephone
        '
        Me.txtTelephone.CharacterOnly = False
        Me.txtTelephone.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtTelephone.EnterKey = False
        Me.txtTelephone.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelephone.Location = New System.Drawing.Point(105, 214)
        Me.txtTelephone.Mandatory = False
        Me.txtTelephone.MandatoryColor = System.Drawing.Color.Empty
        Me.txtTelephone.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.NumericOnly = False
        Me.txtTelephone.ReplaceApostrophe = True
        Me.txtTelephone.ReplaceChar = False
        Me.txtTelephone.ReplacePeriod = False
        Me.txtTelephone.SelectAllText = False
        Me.txtTelephone.Size = New System.Drawing.Size(187, 24)
        Me.txtTelephone.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(376, 140)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 35)
        Me.Label10.TabIndex = 121
        Me.Label10.Text = "Postal Code:"
        '
        'txtCountry
        '
        Me.txtCountry.CharacterOnly = False
        Me.txtCountry.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCountry.EnterKey = False
        Me.txtCountry.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountry.Location = New System.Drawing.Point(105, 183)
        Me.txtCountry.Mandatory = False
        Me.txtCountry.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCountry.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.NumericOnly = False
        Me.txtCountry.ReplaceApostrophe = True
        Me.txtCountry.ReplaceChar = False
        Me.txtCountry.ReplacePeriod = False
        Me.txtCountry.SelectAllText = False
        Me.txtCountry.Size = New System.Drawing.Size(399, 24)
        Me.txtCountry.TabIndex = 8
        '
        'txtCity
        '
        Me.txtCity.CharacterOnly = False
        Me.txtCity.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCity.EnterKey = False
        Me.txtCity.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(105, 144)
        Me.txtCity.Mandatory = False
        Me.txtCity.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCity.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.NumericOnly = False
        Me.txtCity.ReplaceApostrophe = True
        Me.txtCity.ReplaceChar = False
        Me.txtCity.ReplacePeriod = False
        Me.txtCity.SelectAllText = False
        Me.txtCity.Size = New System.Drawing.Size(128, 24)
        Me.txtCity.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(15, 285)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 17)
        Me.Label8.TabIndex = 124
        Me.Label8.Text = "Website:"
        '
        'txtZip
        '
        Me.txtZip.CharacterOnly = False
        Me.txtZip.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtZip.EnterKey = False
        Me.txtZip.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZip.Location = New System.Drawing.Point(436, 146)
        Me.txtZip.Mandatory = False
        Me.txtZip.MandatoryColor = System.Drawing.Color.Empty
        Me.txtZip.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.NumericOnly = False
        Me.txtZip.ReplaceApostrophe = True
        Me.txtZip.ReplaceChar = False
        Me.txtZip.ReplacePeriod = False
        Me.txtZip.SelectAllText = False
        Me.txtZip.Size = New System.Drawing.Size(69, 24)
        Me.txtZip.TabIndex = 7
        '
        'txtAddress1
        '
        Me.txtAddress1.CharacterOnly = False
        Me.txtAddress1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtAddress1.EnterKey = False
        Me.txtAddress1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(105, 82)
        Me.txtAddress1.Mandatory = False
        Me.txtAddress1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtAddress1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.NumericOnly = False
        Me.txtAddress1.ReplaceApostrophe = True
        Me.txtAddress1.ReplaceChar = False
        Me.txtAddress1.ReplacePeriod = False
        Me.txtAddress1.SelectAllText = False
        Me.txtAddress1.Size = New System.Drawing.Size(400, 24)
        Me.txtAddress1.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(15, 117)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 17)
        Me.Label4.TabIndex = 118
        Me.Label4.Text = "Address:"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(244, 139)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 36)
        Me.Label9.TabIndex = 120
        Me.Label9.Text = "State or Province:"
        '
        'txtState
        '
        Me.txtState.CharacterOnly = False
        Me.txtState.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtState.EnterKey = False
        Me.txtState.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState.Location = New System.Drawing.Point(322, 146)
        Me.txtState.Mandatory = False
        Me.txtState.MandatoryColor = System.Drawing.Color.Empty
        Me.txtState.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtState.Name = "txtState"
        Me.txtState.NumericOnly = False
        Me.txtState.ReplaceApostrophe = True
        Me.txtState.ReplaceChar = False
        Me.txtState.ReplacePeriod = False
        Me.txtState.SelectAllText = False
        Me.txtState.Size = New System.Drawing.Size(49, 24)
        Me.txtState.TabIndex = 6
        '
        'txtAddress2
        '
        Me.txtAddress2.CharacterOnly = False
        Me.txtAddress2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtAddress2.EnterKey = False
        Me.txtAddress2.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Location = New System.Drawing.Point(105, 114)
        Me.txtAddress2.Mandatory = False
        Me.txtAddress2.MandatoryColor = System.Drawing.Color.Empty
        Me.txtAddress2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.NumericOnly = False
        Me.txtAddress2.ReplaceApostrophe = True
        Me.txtAddress2.ReplaceChar = False
        Me.txtAddress2.ReplacePeriod = False
        Me.txtAddress2.SelectAllText = False
        Me.txtAddress2.Size = New System.Drawing.Size(400, 24)
        Me.txtAddress2.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(15, 147)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 17)
        Me.Label5.TabIndex = 119
        Me.Label5.Text = "City:"
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        Me.BarAndDockingController1.PropertiesDocking.ViewStyle = DevExpress.XtraBars.Docking2010.Views.DockingViewStyle.Light
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.GroupControl2)
        Me.XtraScrollableControl3.Controls.Add(Me.GroupControl1)
        Me.XtraScrollableControl3.Controls.Add(Me.GroupControl4)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(943, 582)
        Me.XtraScrollableControl3.TabIndex = 92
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnOpen, Me.btnNew, Me.btnDelete, Me.btnSave, Me.btnHelp, Me.btnDone, Me.btnPrint, Me.mnuReport, Me.btnPrintAll})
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
        Me.mnuReport.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrintAll)})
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
        Me.btnPrintAll.Caption = "Active Records"
        Me.btnPrintAll.Id = 18
        Me.btnPrintAll.ImageOptions.Image = CType(resources.GetObject("btnPrintAll.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrintAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrintAll.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrintAll.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrintAll.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnPrintAll.Name = "btnPrintAll"
        Me.btnPrintAll.Tag = "1"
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
        Me.barDockControlTop.Size = New System.Drawing.Size(945, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 661)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlBottom.Size = New System.Drawing.Size(945, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 612)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(945, 49)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 612)
        '
        'tabMain
        '
        Me.tabMain.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Appearance.Options.UseFont = True
        Me.tabMain.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.AppearancePage.Header.Options.UseFont = True
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 49)
        Me.tabMain.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedTabPage = Me.tabDetails
        Me.tabMain.Size = New System.Drawing.Size(945, 612)
        Me.tabMain.TabIndex = 375
        Me.tabMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabDetails, Me.tabSummary})
        '
        'tabDetails
        '
        Me.tabDetails.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDetails.Appearance.Header.Options.UseFont = True
        Me.tabDetails.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDetails.Appearance.HeaderActive.Options.UseFont = True
        Me.tabDetails.Controls.Add(Me.XtraScrollableControl3)
        Me.tabDetails.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Size = New System.Drawing.Size(943, 582)
        Me.tabDetails.Text = "Details"
        '
        'tabSummary
        '
        Me.tabSummary.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSummary.Appearance.Header.Options.UseFont = True
        Me.tabSummary.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSummary.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSummary.Controls.Add(Me.XtraScrollableControl9)
        Me.tabSummary.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(943, 582)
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
        Me.XtraScrollableControl9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(943, 582)
        Me.XtraScrollableControl9.TabIndex = 331
        '
        'rtfEdit
        '
        Me.rtfEdit.Location = New System.Drawing.Point(626, 29)
        Me.rtfEdit.MenuManager = Me.BarManager1
        Me.rtfEdit.Name = "rtfEdit"
        Me.rtfEdit.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfEdit.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfEdit.Size = New System.Drawing.Size(252, 192)
        Me.rtfEdit.TabIndex = 375
        Me.rtfEdit.Visible = False
        '
        'webPrint
        '
        Me.webPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webPrint.Location = New System.Drawing.Point(0, 0)
        Me.webPrint.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webPrint.Name = "webPrint"
        Me.webPrint.Size = New System.Drawing.Size(943, 582)
        Me.webPrint.TabIndex = 376
        '
        'frmVendors
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(945, 661)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "frmVendors"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sources"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.chkShowAllVendors.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstVendors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.chkVendorActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl3.ResumeLayout(False)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tabDetails.ResumeLayout(False)
        Me.tabSummary.ResumeLayout(False)
        Me.XtraScrollableControl9.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents dtDateEntered As DateTimePicker
    Friend WithEvents Label15 As Label
    Friend WithEvents txtURL As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtEmail As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtFax As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtTelephone As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtCountry As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtZip As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtState As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtAddress2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtAddress1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtCity As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtVendorName As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtContactName As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents chkShowAllVendors As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkVendorActive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lstVendors As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents txtNotes As TextBox
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Help As DevExpress.XtraBars.Bar
    Friend WithEvents btnNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuReport As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrintAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents tabMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabDetails As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl9 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents webPrint As WebBrowser
End Class
