<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicense1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLicense1))
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnActivate = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEvaluate = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBuy = New DevExpress.XtraEditors.SimpleButton()
        Me.linkEULA = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Gainsboro
        Me.Label7.Location = New System.Drawing.Point(72, 305)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(500, 3)
        Me.Label7.TabIndex = 95
        '
        'btnExit
        '
        Me.btnExit.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnExit.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Appearance.Options.UseBackColor = True
        Me.btnExit.Appearance.Options.UseFont = True
        Me.btnExit.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnExit.AppearanceHovered.Options.UseFont = True
        Me.btnExit.AppearanceHovered.Options.UseForeColor = True
        Me.btnExit.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.AppearancePressed.ForeColor = System.Drawing.Color.Gray
        Me.btnExit.AppearancePressed.Options.UseFont = True
        Me.btnExit.AppearancePressed.Options.UseForeColor = True
        Me.btnExit.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnExit.ImageOptions.Image = CType(resources.GetObject("btnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnExit.Location = New System.Drawing.Point(529, 325)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(92, 69)
        Me.btnExit.TabIndex = 171
        Me.btnExit.Text = "Exit"
        '
        'btnActivate
        '
        Me.btnActivate.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnActivate.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActivate.Appearance.Options.UseBackColor = True
        Me.btnActivate.Appearance.Options.UseFont = True
        Me.btnActivate.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActivate.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnActivate.AppearanceHovered.Options.UseFont = True
        Me.btnActivate.AppearanceHovered.Options.UseForeColor = True
        Me.btnActivate.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActivate.AppearancePressed.ForeColor = System.Drawing.Color.Gray
        Me.btnActivate.AppearancePressed.Options.UseFont = True
        Me.btnActivate.AppearancePressed.Options.UseForeColor = True
        Me.btnActivate.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnActivate.ImageOptions.Image = CType(resources.GetObject("btnActivate.ImageOptions.Image"), System.Drawing.Image)
        Me.btnActivate.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnActivate.Location = New System.Drawing.Point(32, 39)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(64, 64)
        Me.btnActivate.TabIndex = 174
        '
        'btnEvaluate
        '
        Me.btnEvaluate.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnEvaluate.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEvaluate.Appearance.Options.UseBackColor = True
        Me.btnEvaluate.Appearance.Options.UseFont = True
        Me.btnEvaluate.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEvaluate.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnEvaluate.AppearanceHovered.Options.UseFont = True
        Me.btnEvaluate.AppearanceHovered.Options.UseForeColor = True
        Me.btnEvaluate.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEvaluate.AppearancePressed.ForeColor = System.Drawing.Color.Gray
        Me.btnEvaluate.AppearancePressed.Options.UseFont = True
        Me.btnEvaluate.AppearancePressed.Options.UseForeColor = True
        Me.btnEvaluate.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnEvaluate.ImageOptions.Image = CType(resources.GetObject("btnEvaluate.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEvaluate.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnEvaluate.Location = New System.Drawing.Point(32, 119)
        Me.btnEvaluate.Name = "btnEvaluate"
        Me.btnEvaluate.Size = New System.Drawing.Size(64, 64)
        Me.btnEvaluate.TabIndex = 175
        '
        'btnBuy
        '
        Me.btnBuy.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBuy.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuy.Appearance.Options.UseBackColor = True
        Me.btnBuy.Appearance.Options.UseFont = True
        Me.btnBuy.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuy.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnBuy.AppearanceHovered.Options.UseFont = True
        Me.btnBuy.AppearanceHovered.Options.UseForeColor = True
        Me.btnBuy.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuy.AppearancePressed.ForeColor = System.Drawing.Color.Gray
        Me.btnBuy.AppearancePressed.Options.UseFont = True
        Me.btnBuy.AppearancePressed.Options.UseForeColor = True
        Me.btnBuy.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnBuy.ImageOptions.Image = CType(resources.GetObject("btnBuy.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBuy.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnBuy.Location = New System.Drawing.Point(32, 202)
        Me.btnBuy.Name = "btnBuy"
        Me.btnBuy.Size = New System.Drawing.Size(64, 64)
        Me.btnBuy.TabIndex = 176
        '
        'linkEULA
        '
        Me.linkEULA.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkEULA.Appearance.Options.UseFont = True
        Me.linkEULA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.linkEULA.Location = New System.Drawing.Point(82, 340)
        Me.linkEULA.Name = "linkEULA"
        Me.linkEULA.Size = New System.Drawing.Size(280, 18)
        Me.linkEULA.TabIndex = 177
        Me.linkEULA.Text = "View End User License Agreement"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(104, 55)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(386, 18)
        Me.Label1.TabIndex = 349
        Me.Label1.Text = "Click here to activate your purchased program"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(104, 135)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(383, 18)
        Me.Label2.TabIndex = 350
        Me.Label2.Text = "Click here to run this program as a free demo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(104, 222)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(241, 18)
        Me.Label3.TabIndex = 351
        Me.Label3.Text = "Click here to buy now online"
        '
        'frmLicense1
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(648, 406)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.linkEULA)
        Me.Controls.Add(Me.btnBuy)
        Me.Controls.Add(Me.btnEvaluate)
        Me.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmLicense1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stitch-n-Stash v8"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label7 As Label
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnActivate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEvaluate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBuy As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents linkEULA As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
End Class
