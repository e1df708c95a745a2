''' <summary>
''' The controls that modules write to. Each screen's Load*Arrays points them at its own controls when
''' it loads; frmReport's LoadReportControlArrays points the report ones at its own.
''' </summary>
Module modControlArrays
    Friend picPhoto1 As PictureBox
    Friend picPhoto2 As PictureBox
    Friend picPhoto3 As PictureBox
    Friend picPhoto4 As PictureBox
    Friend picColors(9) As PictureBox
    Friend txtColors As FocusedTextBox.FocusedTextBox
    Friend webPrint As WebBrowser
    Friend rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend ctrlPrintLink As DevExpress.XtraPrinting.PrintableComponentLink
    Friend ctrlPrintSys As DevExpress.XtraPrinting.PrintingSystem

    'frmColors' palette slots, 0 to 9
    Friend cboColor(9) As DevExpress.XtraEditors.ColorEdit
    Friend txtColorCodes(9) As FocusedTextBox.FocusedTextBox
    Friend txtColorNames(9) As FocusedTextBox.FocusedTextBox
End Module
