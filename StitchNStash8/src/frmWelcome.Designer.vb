<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWelcome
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnFabrics = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNotions = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPatterns = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPublications = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEmbroidery = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEquipment = New DevExpress.XtraEditors.SimpleButton()
        Me.btnProjects = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSources = New DevExpress.XtraEditors.SimpleButton()
        Me.btnGallery = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblTitle.Location = New System.Drawing.Point(36, 30)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(380, 29)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Welcome to Stitch-n-Stash"
        '
        'btnFabrics
        '
        Me.btnFabrics.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFabrics.Appearance.Options.UseFont = True
        Me.btnFabrics.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnFabrics.Location = New System.Drawing.Point(40, 100)
        Me.btnFabrics.Name = "btnFabrics"
        Me.btnFabrics.Size = New System.Drawing.Size(200, 70)
        Me.btnFabrics.TabIndex = 1
        Me.btnFabrics.Tag = "0"
        Me.btnFabrics.Text = "Fabrics"
        '
        'btnNotions
        '
        Me.btnNotions.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNotions.Appearance.Options.UseFont = True
        Me.btnNotions.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnNotions.Location = New System.Drawing.Point(260, 100)
        Me.btnNotions.Name = "btnNotions"
        Me.btnNotions.Size = New System.Drawing.Size(200, 70)
        Me.btnNotions.TabIndex = 2
        Me.btnNotions.Tag = "1"
        Me.btnNotions.Text = "Notions"
        '
        'btnPatterns
        '
        Me.btnPatterns.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPatterns.Appearance.Options.UseFont = True
        Me.btnPatterns.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnPatterns.Location = New System.Drawing.Point(480, 100)
        Me.btnPatterns.Name = "btnPatterns"
        Me.btnPatterns.Size = New System.Drawing.Size(200, 70)
        Me.btnPatterns.TabIndex = 3
        Me.btnPatterns.Tag = "2"
        Me.btnPatterns.Text = "Patterns"
        '
        'btnPublications
        '
        Me.btnPublications.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPublications.Appearance.Options.UseFont = True
        Me.btnPublications.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnPublications.Location = New System.Drawing.Point(700, 100)
        Me.btnPublications.Name = "btnPublications"
        Me.btnPublications.Size = New System.Drawing.Size(200, 70)
        Me.btnPublications.TabIndex = 4
        Me.btnPublications.Tag = "3"
        Me.btnPublications.Text = "Publications"
        '
        'btnEmbroidery
        '
        Me.btnEmbroidery.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmbroidery.Appearance.Options.UseFont = True
        Me.btnEmbroidery.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnEmbroidery.Location = New System.Drawing.Point(40, 190)
        Me.btnEmbroidery.Name = "btnEmbroidery"
        Me.btnEmbroidery.Size = New System.Drawing.Size(200, 70)
        Me.btnEmbroidery.TabIndex = 5
        Me.btnEmbroidery.Tag = "4"
        Me.btnEmbroidery.Text = "Embroidery"
        '
        'btnEquipment
        '
        Me.btnEquipment.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEquipment.Appearance.Options.UseFont = True
        Me.btnEquipment.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnEquipment.Location = New System.Drawing.Point(260, 190)
        Me.btnEquipment.Name = "btnEquipment"
        Me.btnEquipment.Size = New System.Drawing.Size(200, 70)
        Me.btnEquipment.TabIndex = 6
        Me.btnEquipment.Tag = "5"
        Me.btnEquipment.Text = "Equipment"
        '
        'btnProjects
        '
        Me.btnProjects.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProjects.Appearance.Options.UseFont = True
        Me.btnProjects.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnProjects.Location = New System.Drawing.Point(480, 190)
        Me.btnProjects.Name = "btnProjects"
        Me.btnProjects.Size = New System.Drawing.Size(200, 70)
        Me.btnProjects.TabIndex = 7
        Me.btnProjects.Tag = "6"
        Me.btnProjects.Text = "Projects"
        '
        'btnSources
        '
        Me.btnSources.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSources.Appearance.Options.UseFont = True
        Me.btnSources.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSources.Location = New System.Drawing.Point(700, 190)
        Me.btnSources.Name = "btnSources"
        Me.btnSources.Size = New System.Drawing.Size(200, 70)
        Me.btnSources.TabIndex = 8
        Me.btnSources.Tag = "7"
        Me.btnSources.Text = "Sources"
        '
        'btnGallery
        '
        Me.btnGallery.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGallery.Appearance.Options.UseFont = True
        Me.btnGallery.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnGallery.Location = New System.Drawing.Point(40, 300)
        Me.btnGallery.Name = "btnGallery"
        Me.btnGallery.Size = New System.Drawing.Size(200, 70)
        Me.btnGallery.TabIndex = 9
        Me.btnGallery.Text = "Image Gallery"
        '
        'btnSettings
        '
        Me.btnSettings.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSettings.Appearance.Options.UseFont = True
        Me.btnSettings.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSettings.Location = New System.Drawing.Point(260, 300)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(200, 70)
        Me.btnSettings.TabIndex = 10
        Me.btnSettings.Text = "System Tools"
        '
        'btnHelp
        '
        Me.btnHelp.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.Appearance.Options.UseFont = True
        Me.btnHelp.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnHelp.Location = New System.Drawing.Point(480, 300)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(200, 70)
        Me.btnHelp.TabIndex = 11
        Me.btnHelp.Text = "Program Help"
        '
        'btnExit
        '
        Me.btnExit.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Appearance.Options.UseFont = True
        Me.btnExit.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnExit.Location = New System.Drawing.Point(700, 300)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(200, 70)
        Me.btnExit.TabIndex = 12
        Me.btnExit.Text = "Exit"
        '
        'btnUpdate
        '
        Me.btnUpdate.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Appearance.Options.UseFont = True
        Me.btnUpdate.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnUpdate.Location = New System.Drawing.Point(40, 390)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(200, 70)
        Me.btnUpdate.TabIndex = 13
        Me.btnUpdate.Text = "Update Available"
        Me.btnUpdate.Visible = False
        '
        'frmWelcome
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(960, 500)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.btnGallery)
        Me.Controls.Add(Me.btnSources)
        Me.Controls.Add(Me.btnProjects)
        Me.Controls.Add(Me.btnEquipment)
        Me.Controls.Add(Me.btnEmbroidery)
        Me.Controls.Add(Me.btnPublications)
        Me.Controls.Add(Me.btnPatterns)
        Me.Controls.Add(Me.btnNotions)
        Me.Controls.Add(Me.btnFabrics)
        Me.Controls.Add(Me.lblTitle)
        Me.MinimizeBox = False
        Me.Name = "frmWelcome"
        Me.ShowInTaskbar = False
        Me.Text = "Welcome"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents btnFabrics As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNotions As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPatterns As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPublications As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEmbroidery As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEquipment As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnProjects As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSources As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnGallery As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
End Class
