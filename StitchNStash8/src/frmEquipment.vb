' Declares the controls and state of a DevExpress XtraForm marked as designer-generated. It holds
' a bar of print, help and done buttons with its four dock controls, and two tab controls whose
' pages hold scrollable group panels. It also holds two photo boxes with their buttons, notes and
' type buttons, a rich text editor, a web browser and a file-open dialog. Private fields hold
' string, integer and boolean state for the form's methods.
Imports DevExpress.Utils.ToolTip
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.LookAndFeel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEquipment
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is declared WithEvents, so Visual Basic methods can attach to its events
    ''' with Handles clauses. Assigning another instance to such a field moves those handlers to the
    ''' new object.
    ''' </summary>
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrintAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrintBlank As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' These four dock controls mark the form's edges where bars can be docked.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabFront As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' Each photo box has an open, zoom and clear button that share its numeric suffix.
    ''' </summary>
    Friend WithEvents picPhoto1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnPicClear1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicZoom1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicOpen1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabBack As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnPicClear2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicZoom2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicOpen2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picPhoto2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnVendors As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDeleteType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearNotes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPaste As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCopyNotes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabDetail As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl9 As DevExpress.XtraEditors.XtraScrollableControl
    ''' <summary>
    ''' An OpenFileDialog only returns the chosen path and does not read the file.
    ''' </summary>
    Friend WithEvents CD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents webPrint As System.Windows.Forms.WebBrowser

    ''' <summary>
    ''' Visual Basic starts these fields as Nothing for strings, 0 for the integer and False for the
    ''' booleans, until a method assigns them.
    ''' </summary>
    Private sMsg As String
    Private iResponse As Integer
    Private bIsLoading As Boolean
    Private sReportPath As String
    Private sImagePath As String
    Private sFileName As String
    Private bRecordSaved As Boolean

End Class
