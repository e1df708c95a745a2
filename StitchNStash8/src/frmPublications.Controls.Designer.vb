Imports DevExpress.XtraBars
Imports FocusedTextBox

Partial Class frmPublications
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents BarAndDockingController1 As BarAndDockingController
    Friend WithEvents chkPublicationActive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblChart As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cboAuthor As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtDescription As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtTitle1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtStorage As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkExpand As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tvPublications As System.Windows.Forms.TreeView
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cboPublisher As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboVendors As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cboShowView As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboShowAuthors As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cboShowPublisher As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboShowCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTitle2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtISBN As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtLoaned As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtCost As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtDate As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents rtfNotes As System.Windows.Forms.RichTextBox
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabDetails As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl7 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabNotes As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl8 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraScrollableControl9 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cboConstruction As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboShowSubject As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboSubject As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboFormat As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboShowFormat As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents XtraScrollableControl6 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents BarManager1 As BarManager
    Friend WithEvents Help As Bar
End Class
