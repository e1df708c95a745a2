' Declares the designer-held controls of a DevExpress form (a tab control with detail and summary
' pages, scrollable panels, note buttons, a rich text editor, a web browser and an open-file
' dialog), plus private string, integer and Boolean fields kept as form-wide state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events through Handles clauses, and the
    ''' binding follows the field when a new control is assigned to it.
    ''' </summary>
    Friend WithEvents XtraScrollableControl9 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnClearNotes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPaste As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCopyNotes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabDetail As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl10 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents CD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents webPrint As System.Windows.Forms.WebBrowser

    Private sMsg As String
    Private iResponse As Integer
    Private bIsLoading As Boolean
    Private sReportPath As String
    Private sImagePath As String
    Private sFileName As String
    Private bRecordSaved As Boolean

End Class
