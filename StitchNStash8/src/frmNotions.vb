' Declares part of a DevExpress XtraForm-based form, adding private fields for message text, an
' integer response, two Boolean flags and three string paths or names.
Imports System.Data.SqlTypes
Imports System.IO.File
Imports System.Linq.Expressions
Imports DevExpress.Utils.ToolTipLocation
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraPrinting.BarCode
Imports DevExpress.XtraBars


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmNotions
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private sMsg As String
    Private iResponse As Integer
    Private bIsLoading As Boolean
    ''' <summary>
    ''' One statement declares all three String fields; each holds Nothing until assigned.
    ''' </summary>
    Private sReportPath, sImagePath, sFileName As String
    Private bRecordSaved As Boolean


End Class
