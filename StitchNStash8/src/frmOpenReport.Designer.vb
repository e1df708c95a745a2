<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmOpenReport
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
        Me.tvReports = New System.Windows.Forms.TreeView()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lstReports = New System.Windows.Forms.ListBox()
        Me.btnOpen = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'tvReports
        '
        Me.tvReports.HideSelection = False
        Me.tvReports.Location = New System.Drawing.Point(12, 12)
        Me.tvReports.Name = "tvReports"
        Me.tvReports.Size = New System.Drawing.Size(296, 260)
        Me.tvReports.TabIndex = 0
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(320, 12)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(47, 13)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "Reports:"
        '
        'lstReports
        '
        Me.lstReports.Location = New System.Drawing.Point(320, 30)
        Me.lstReports.Name = "lstReports"
        Me.lstReports.Size = New System.Drawing.Size(296, 238)
        Me.lstReports.TabIndex = 2
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(418, 284)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(96, 28)
        Me.btnOpen.TabIndex = 3
        Me.btnOpen.Text = "Open"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(520, 284)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 28)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'frmOpenReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(628, 324)
        Me.Controls.Add(Me.tvReports)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lstReports)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOpenReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Open Report"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tvReports As System.Windows.Forms.TreeView
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lstReports As System.Windows.Forms.ListBox
    Friend WithEvents btnOpen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
End Class
