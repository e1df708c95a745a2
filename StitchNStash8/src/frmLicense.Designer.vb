<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicense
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
        Me.lblProductKey = New System.Windows.Forms.Label()
        Me.txtProductKey = New FocusedTextBox.FocusedTextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New FocusedTextBox.FocusedTextBox()
        Me.lblTelephone = New System.Windows.Forms.Label()
        Me.txtTelephone = New FocusedTextBox.FocusedTextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New FocusedTextBox.FocusedTextBox()
        Me.btnActivate = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBack = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lblProductKey
        '
        Me.lblProductKey.AutoSize = True
        Me.lblProductKey.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblProductKey.ForeColor = System.Drawing.Color.Black
        Me.lblProductKey.Location = New System.Drawing.Point(32, 40)
        Me.lblProductKey.Name = "lblProductKey"
        Me.lblProductKey.Size = New System.Drawing.Size(280, 18)
        Me.lblProductKey.TabIndex = 10
        Me.lblProductKey.Text = "Product Key (e.g. 12345-ABCDEF)"
        '
        'txtProductKey
        '
        Me.txtProductKey.EnterFocusColor = System.Drawing.Color.LightYellow
        Me.txtProductKey.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.txtProductKey.Location = New System.Drawing.Point(32, 62)
        Me.txtProductKey.Name = "txtProductKey"
        Me.txtProductKey.SelectAllText = True
        Me.txtProductKey.Size = New System.Drawing.Size(560, 27)
        Me.txtProductKey.TabIndex = 0
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblName.ForeColor = System.Drawing.Color.Black
        Me.lblName.Location = New System.Drawing.Point(32, 100)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(280, 18)
        Me.lblName.TabIndex = 11
        Me.lblName.Text = "Name"
        '
        'txtName
        '
        Me.txtName.EnterFocusColor = System.Drawing.Color.LightYellow
        Me.txtName.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.txtName.Location = New System.Drawing.Point(32, 122)
        Me.txtName.Name = "txtName"
        Me.txtName.SelectAllText = True
        Me.txtName.Size = New System.Drawing.Size(560, 27)
        Me.txtName.TabIndex = 1
        '
        'lblTelephone
        '
        Me.lblTelephone.AutoSize = True
        Me.lblTelephone.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblTelephone.ForeColor = System.Drawing.Color.Black
        Me.lblTelephone.Location = New System.Drawing.Point(32, 160)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(280, 18)
        Me.lblTelephone.TabIndex = 12
        Me.lblTelephone.Text = "Telephone"
        '
        'txtTelephone
        '
        Me.txtTelephone.EnterFocusColor = System.Drawing.Color.LightYellow
        Me.txtTelephone.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.txtTelephone.Location = New System.Drawing.Point(32, 182)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.SelectAllText = True
        Me.txtTelephone.Size = New System.Drawing.Size(560, 27)
        Me.txtTelephone.TabIndex = 2
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblEmail.ForeColor = System.Drawing.Color.Black
        Me.lblEmail.Location = New System.Drawing.Point(32, 220)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(280, 18)
        Me.lblEmail.TabIndex = 13
        Me.lblEmail.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.EnterFocusColor = System.Drawing.Color.LightYellow
        Me.txtEmail.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.txtEmail.Location = New System.Drawing.Point(32, 242)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.SelectAllText = True
        Me.txtEmail.Size = New System.Drawing.Size(560, 27)
        Me.txtEmail.TabIndex = 3
        '
        'btnActivate
        '
        Me.btnActivate.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActivate.Appearance.Options.UseFont = True
        Me.btnActivate.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnActivate.Location = New System.Drawing.Point(340, 300)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(122, 50)
        Me.btnActivate.TabIndex = 4
        Me.btnActivate.Text = "Activate"
        '
        'btnBack
        '
        Me.btnBack.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.Appearance.Options.UseFont = True
        Me.btnBack.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnBack.Location = New System.Drawing.Point(470, 300)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(122, 50)
        Me.btnBack.TabIndex = 5
        Me.btnBack.Text = "Back"
        '
        'frmLicense
        '
        Me.AcceptButton = Me.btnActivate
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(648, 406)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtTelephone)
        Me.Controls.Add(Me.lblTelephone)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtProductKey)
        Me.Controls.Add(Me.lblProductKey)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmLicense"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Product Activation"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblProductKey As Label
    Friend WithEvents txtProductKey As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblName As Label
    Friend WithEvents txtName As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblTelephone As Label
    Friend WithEvents txtTelephone As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblEmail As Label
    Friend WithEvents txtEmail As FocusedTextBox.FocusedTextBox
    Friend WithEvents btnActivate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBack As DevExpress.XtraEditors.SimpleButton
End Class
