Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports System.Data.SqlServerCe
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProjects
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Bar button items are not controls on the form but belong to a DevExpress bar manager.
    ''' Because they are declared WithEvents, their ItemClick handlers attach through Handles
    ''' clauses once the designer assigns these fields.
    ''' </summary>
    Friend WithEvents btnPrintBlank As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' These four dock controls mark the top, bottom, left and right edges of the form where the
    ''' bar manager can dock bars.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' tabAll holds four photo pages: front, back and two extra images. Each page has its own set
    ''' of picture controls.
    ''' </summary>
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabFront As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' Each photo slot pairs a PictureBox with open, zoom and clear buttons that share its digit
    ''' suffix, so these buttons go with picPhoto1. Slots 2 to 4 repeat the same pattern.
    ''' </summary>
    Friend WithEvents btnPicClear1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicZoom1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicOpen1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picPhoto1 As PictureBox
    Friend WithEvents tabBack As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnPicClear2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicZoom2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicOpen2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picPhoto2 As PictureBox
    Friend WithEvents tabImage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnPicClear3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicZoom3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicOpen3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picPhoto3 As PictureBox
    Friend WithEvents tabImage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnPicClear4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicZoom4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicOpen4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picPhoto4 As PictureBox
    Friend WithEvents btnDeleteType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearNotes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPaste As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCopyNotes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabDetail As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl10 As DevExpress.XtraEditors.XtraScrollableControl
    ''' <summary>
    ''' A single OpenFileDialog instance can serve every open button. Its properties, such as
    ''' FileName, keep their values between calls unless code resets them.
    ''' </summary>
    Friend WithEvents CD1 As OpenFileDialog
    Friend WithEvents rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    ''' <summary>
    ''' Because the WebBrowser is declared WithEvents, Handles clauses can catch events such as
    ''' DocumentCompleted, which fires after a document finishes loading.
    ''' </summary>
    Friend WithEvents webPrint As WebBrowser

    ''' <summary>
    ''' None of these fields is initialised here. Until code assigns them, the strings are Nothing
    ''' rather than empty, iResponse is 0, and both Boolean flags are False.
    ''' </summary>
    Private sMsg As String
    Private iResponse As Integer
    ''' <summary>
    ''' These are form-level fields, so each value lasts as long as the form instance. Every method
    ''' of the partial class shares them, and they are not reset between calls.
    ''' </summary>
    Private bIsLoading As Boolean
    Private sReportPath As String
    Private sImagePath As String
    Private sFileName As String
    Private bRecordSaved As Boolean

End Class
