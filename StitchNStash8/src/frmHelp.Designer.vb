<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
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
        Me.webHelp = New System.Windows.Forms.WebBrowser()
        Me.tvIndex = New System.Windows.Forms.TreeView()
        Me.SuspendLayout()
        '
        'webHelp
        '
        Me.webHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webHelp.Location = New System.Drawing.Point(300, 0)
        Me.webHelp.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webHelp.Name = "webHelp"
        Me.webHelp.Size = New System.Drawing.Size(684, 761)
        Me.webHelp.TabIndex = 1
        '
        'tvIndex
        '
        Me.tvIndex.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvIndex.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvIndex.HideSelection = False
        Me.tvIndex.Location = New System.Drawing.Point(0, 0)
        Me.tvIndex.Name = "tvIndex"
        Me.tvIndex.Size = New System.Drawing.Size(300, 761)
        Me.tvIndex.TabIndex = 0
        '
        'frmHelp
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(984, 761)
        Me.Controls.Add(Me.webHelp)
        Me.Controls.Add(Me.tvIndex)
        Me.Name = "frmHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Stitch-n-Stash Help"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents webHelp As System.Windows.Forms.WebBrowser
    Friend WithEvents tvIndex As System.Windows.Forms.TreeView
End Class
