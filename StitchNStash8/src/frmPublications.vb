' Declares the controls and private state of a DevExpress XtraForm: publisher and notes buttons, a
' tab control with detail and summary pages, a file-open dialog, a rich text editor and a web
' browser. Being Partial, these members merge with other Partial declarations of frmPublications
' into one class.
Imports DevExpress.RichEdit
Imports DevExpress.XtraRichEdit

Imports System.Runtime.InteropServices

Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

Imports PLUSManaged.PLUSManaged

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPublications
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these controls' events, and assigning a
    ''' new object to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents btnDeletePublisher As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddPublisher As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnVendors As DevExpress.XtraEditors.SimpleButton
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

    ''' <summary>
    ''' These Private fields are visible to every partial part of this class but hidden from other
    ''' types.
    ''' </summary>
    Private sMsg As String
    Private iResponse As Integer
    Private sReportPath As String
    Private sImagePath As String
    Private sFileName As String

End Class
