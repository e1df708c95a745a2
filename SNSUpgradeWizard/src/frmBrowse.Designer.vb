<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmBrowse
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBrowse))
        Me.lblMeasure = New System.Windows.Forms.Label()
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TreeView = New System.Windows.Forms.TreeView()
        Me.treeImage = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'lblMeasure
        '
        Me.lblMeasure.AutoSize = True
        Me.lblMeasure.Location = New System.Drawing.Point(1040, 724)
        Me.lblMeasure.Name = "lblMeasure"
        Me.lblMeasure.Size = New System.Drawing.Size(48, 13)
        Me.lblMeasure.TabIndex = 5
        Me.lblMeasure.Text = "Measure"
        '
        'btnOK
        '
        Me.btnOK.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOK.Appearance.Options.UseBackColor = True
        Me.btnOK.Appearance.Options.UseFont = True
        Me.btnOK.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOK.AppearanceHovered.ForeColor = System.Drawing.Color.Gray
        Me.btnOK.AppearanceHovered.Options.UseFont = True
        Me.btnOK.AppearanceHovered.Options.UseForeColor = True
        Me.btnOK.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOK.AppearancePressed.ForeColor = System.Drawing.Color.Gray
        Me.btnOK.AppearancePressed.Options.UseFont = True
        Me.btnOK.AppearancePressed.Options.UseForeColor = True
        Me.btnOK.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnOK.Enabled = False
        Me.btnOK.ImageOptions.Image = CType(resources.GetObject("btnOK.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOK.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(127, 463)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(109, 96)
        Me.btnOK.TabIndex = 329
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCancel.Appearance.Options.UseBackColor = True
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCancel.AppearanceHovered.ForeColor = System.Drawing.Color.Gray
        Me.btnCancel.AppearanceHovered.Options.UseFont = True
        Me.btnCancel.AppearanceHovered.Options.UseForeColor = True
        Me.btnCancel.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCancel.AppearancePressed.ForeColor = System.Drawing.Color.Gray
        Me.btnCancel.AppearancePressed.Options.UseFont = True
        Me.btnCancel.AppearancePressed.Options.UseForeColor = True
        Me.btnCancel.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnCancel.ImageOptions.Image = CType(resources.GetObject("btnCancel.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCancel.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(242, 463)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(109, 96)
        Me.btnCancel.TabIndex = 328
        Me.btnCancel.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(330, 18)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Select Stitch-n-Stash v7 files location"
        '
        'TreeView
        '
        Me.TreeView.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.TreeView.ImageIndex = 0
        Me.TreeView.ImageList = Me.treeImage
        Me.TreeView.Location = New System.Drawing.Point(15, 55)
        Me.TreeView.Name = "TreeView"
        Me.TreeView.SelectedImageIndex = 0
        Me.TreeView.Size = New System.Drawing.Size(447, 380)
        Me.TreeView.TabIndex = 27
        '
        'treeImage
        '
        Me.treeImage.ImageStream = CType(resources.GetObject("treeImage.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.treeImage.TransparentColor = System.Drawing.Color.Transparent
        Me.treeImage.Images.SetKeyName(0, "DesktopIcon.png")
        Me.treeImage.Images.SetKeyName(1, "ComputerIcon.png")
        Me.treeImage.Images.SetKeyName(2, "DocumentsIcon.png")
        Me.treeImage.Images.SetKeyName(3, "DiskDriveIcon.png")
        Me.treeImage.Images.SetKeyName(4, "")
        Me.treeImage.Images.SetKeyName(5, "Folder16.png")
        Me.treeImage.Images.SetKeyName(6, "Open_16x16.png")
        '
        'frmBrowse
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(478, 561)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TreeView)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IconOptions.Icon = CType(resources.GetObject("frmBrowse.IconOptions.Icon"), System.Drawing.Icon)
        Me.Name = "frmBrowse"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Browse for folder"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMeasure As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TreeView As System.Windows.Forms.TreeView
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents treeImage As System.Windows.Forms.ImageList
End Class
