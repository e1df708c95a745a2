Imports System.Data.SqlServerCe
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmPublications
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Starts True, so the form counts as loading from construction onward.
    ''' </summary>
    Dim bIsLoading As Boolean = True

    Dim bRecordSaved As Boolean = False

    Dim sApostrophe As String = "'"

    Dim sReplaceChar As String = "_"

    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing unless the designer created any, so check before disposing it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
