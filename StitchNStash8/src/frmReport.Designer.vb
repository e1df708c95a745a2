<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmReport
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
        Me.components = New System.ComponentModel.Container()
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpen = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDone = New DevExpress.XtraEditors.SimpleButton()
        Me.rtfEdit = New DevExpress.XtraRichEdit.RichEditControl()
        Me.webPrint = New System.Windows.Forms.WebBrowser()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnPrint)
        Me.pnlButtons.Controls.Add(Me.btnSave)
        Me.pnlButtons.Controls.Add(Me.btnOpen)
        Me.pnlButtons.Controls.Add(Me.btnDone)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlButtons.Location = New System.Drawing.Point(0, 0)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(945, 44)
        Me.pnlButtons.TabIndex = 0
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(8, 8)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(96, 28)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "Print"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(112, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(96, 28)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save"
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(216, 8)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(96, 28)
        Me.btnOpen.TabIndex = 3
        Me.btnOpen.Text = "Open"
        '
        'btnDone
        '
        Me.btnDone.Location = New System.Drawing.Point(320, 8)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(96, 28)
        Me.btnDone.TabIndex = 4
        Me.btnDone.Text = "Done"
        '
        'rtfEdit
        '
        Me.rtfEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfEdit.Location = New System.Drawing.Point(0, 44)
        Me.rtfEdit.Name = "rtfEdit"
        Me.rtfEdit.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfEdit.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfEdit.Size = New System.Drawing.Size(945, 617)
        Me.rtfEdit.TabIndex = 5
        '
        'webPrint
        '
        Me.webPrint.Location = New System.Drawing.Point(0, 44)
        Me.webPrint.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webPrint.Name = "webPrint"
        Me.webPrint.Size = New System.Drawing.Size(20, 20)
        Me.webPrint.TabIndex = 6
        Me.webPrint.Visible = False
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.Component = Me.rtfEdit
        Me.PrintableComponentLink1.PrintingSystem = Me.PrintingSystem1
        '
        'frmReport
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(945, 661)
        Me.ControlBox = False
        Me.Controls.Add(Me.rtfEdit)
        Me.Controls.Add(Me.webPrint)
        Me.Controls.Add(Me.pnlButtons)
        Me.Name = "frmReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report"
        Me.pnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDone As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents webPrint As System.Windows.Forms.WebBrowser
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
End Class
