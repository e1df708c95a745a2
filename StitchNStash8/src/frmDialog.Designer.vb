<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDialog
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btn0 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn3 = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblInfo.Location = New System.Drawing.Point(16, 16)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(488, 224)
        Me.lblInfo.TabIndex = 0
        '
        'btn0
        '
        Me.btn0.Location = New System.Drawing.Point(212, 252)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(96, 32)
        Me.btn0.TabIndex = 1
        Me.btn0.Text = "OK"
        '
        'btn1
        '
        Me.btn1.Location = New System.Drawing.Point(104, 252)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(96, 32)
        Me.btn1.TabIndex = 2
        Me.btn1.Text = "Yes"
        '
        'btn2
        '
        Me.btn2.Location = New System.Drawing.Point(212, 252)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(96, 32)
        Me.btn2.TabIndex = 3
        Me.btn2.Text = "No"
        '
        'btn3
        '
        Me.btn3.Location = New System.Drawing.Point(320, 252)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(96, 32)
        Me.btn3.TabIndex = 4
        Me.btn3.Text = "Cancel"
        '
        'frmDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 300)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btn0)
        Me.Controls.Add(Me.btn1)
        Me.Controls.Add(Me.btn2)
        Me.Controls.Add(Me.btn3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stitch-n-Stash"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btn0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn3 As DevExpress.XtraEditors.SimpleButton
End Class
