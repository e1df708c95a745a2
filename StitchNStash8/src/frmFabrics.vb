' Declares one part of a partial XtraForm class: designer-created file dialog, rich-text editor
' and web browser controls, plus private per-form fields holding strings, an integer response and
' two flags. Option Strict Off lets this class's code rely on implicit narrowing conversions and
' late binding.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlServerCe
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports DevExpress.XtraBars
Imports StitchNStash8.frmColors
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraRichEdit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmFabrics
	Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' Declared WithEvents so that methods of this class can handle this control's events through
	''' Handles clauses.
	''' </summary>
	Friend WithEvents CD1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents rtfEdit As DevExpress.XtraRichEdit.RichEditControl
	Friend WithEvents webPrint As System.Windows.Forms.WebBrowser
#End Region 

	Private sMsg As String
	Private iResponse As Integer
	Private bIsLoading As Boolean
	Private sReportPath As String
	Private sImagePath As String
	Private sHTMLName As String
	Private bRecordSaved As Boolean
		
End Class
