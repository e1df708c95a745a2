Option Explicit On
Option Strict On

Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports System.IO
Imports System.Data.SqlServerCe

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmbroidery
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Help As DevExpress.XtraBars.Bar
    Friend WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chkEmbroideryActive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblChart As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabFront As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabBack As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picPhoto1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents fraVertical As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl12 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cboCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtDescription As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtName As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtArtist As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkExpand As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tvEmbroidery As System.Windows.Forms.TreeView
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cboCompany As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboVendors As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtStitchCount As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtFormats As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtDimensions As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtColorStops As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtColors As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnVendors As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cboShowView As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents picColor0 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor2 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor1 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor9 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor4 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor7 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor8 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor3 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor6 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor5 As System.Windows.Forms.PictureBox
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuReport As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnPrintAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents picPhoto2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtNotes As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboShowCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnAddCompany As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboShowCompany As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDeleteCompany As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDeleteCategory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddCategory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrintBlank As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents XtraScrollableControl7 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnColors As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicClear1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicZoom1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearColors As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicOpen1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicClear2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicZoom2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicOpen2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDeleteColorFamily As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddColorFamily As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboColorFamily As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboShowColorFamily As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents tabMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabDetails As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl9 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents CD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents webPrint As System.Windows.Forms.WebBrowser

    Private sMsg As String 'Response for message boxes
    Private iResponse As Integer 'Response from message boxes
    Private bIsLoading As Boolean 'Flag that form is loading
    Private sReportPath As String 'Path to reports
    Private sImagePath As String 'Path to pictures
    Private sFileName As String 'Current record file name
    Private bRecordSaved As Boolean
End Class
