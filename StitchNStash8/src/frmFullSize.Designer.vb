<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmFullSize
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
        Me.picFullSize = New System.Windows.Forms.PictureBox()
        CType(Me.picFullSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picFullSize
        '
        Me.picFullSize.BackColor = System.Drawing.Color.White
        Me.picFullSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picFullSize.Location = New System.Drawing.Point(0, 0)
        Me.picFullSize.Name = "picFullSize"
        Me.picFullSize.Size = New System.Drawing.Size(800, 600)
        Me.picFullSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFullSize.TabIndex = 0
        Me.picFullSize.TabStop = False
        '
        'frmFullSize
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.picFullSize)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frmFullSize"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stitch-n-Stash"
        CType(Me.picFullSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents picFullSize As System.Windows.Forms.PictureBox
End Class
