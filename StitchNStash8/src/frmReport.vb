Imports System.IO

''' <summary>
''' The report screen. Each screen's Report menu sets giReportType (0 the open record, 1 all active
''' records) and disposes itself before showing this form; giWelcomeFlag tells which kind of
''' record it is. The report is built as a .docx in the kind's folder and shown in rtfEdit. Done
''' goes back to the screen it came from.
''' </summary>
Public Class frmReport

    ''' <summary>
    ''' The folder (and gsStashType) of each kind, in giWelcomeFlag order.
    ''' </summary>
    Private ReadOnly sKinds As String() = {"Fabrics", "Notions", "Patterns", "Publications", "Embroidery", "Equipment", "Projects", "Sources"}

    Private Sub frmReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LoadReportControlArrays()
            ' The screen that opened the report left the wait cursor on.
            frmMain.Cursor = Cursors.Default
            BuildReport()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the report giReportType and giWelcomeFlag ask for into
    ''' gsReportPath &amp; gsReportName &amp; ".docx" and shows it. The active records report is
    ''' named "Active " and the kind.
    ''' </summary>
    Private Sub BuildReport()
        Dim sImagePath As String = ""
        ' The folder and the images follow the kind of this report, even when another screen
        ' changed gsStashType meanwhile (the Sources dialog sets it to "Sources").
        gsStashType = sKinds(giWelcomeFlag)
        GetReportFileName()
        GetReportsFilePath(sImagePath)
        If giReportType = modEnumerations.ReportTypeEnum.Active Then gsReportName = "Active " & gsStashType
        Dim sFile As String = gsReportPath & gsReportName & ".docx"
        If File.Exists(sFile) Then File.Delete(sFile)

        Dim bActive As Boolean = (giReportType = modEnumerations.ReportTypeEnum.Active)
        Select Case giWelcomeFlag
            Case modEnumerations.ReportsEnum.Fabrics
                If bActive Then ActiveFabricsWord(sFile) Else FabricsRecordsWord(sFile)
            Case modEnumerations.ReportsEnum.Notions
                If bActive Then ActiveNotionsWord(sFile) Else NotionsRecordsWord(sFile)
            Case modEnumerations.ReportsEnum.Patterns
                If bActive Then ActivePatternsWord(sFile) Else PatternsRecordsWord(sFile)
            Case modEnumerations.ReportsEnum.Books
                If bActive Then ActivePublicationWord(sFile) Else PublicationsRecordsWord(sFile)
            Case modEnumerations.ReportsEnum.Embroidery
                If bActive Then ActiveEmbroideryWord(sFile) Else EmbroideryRecordsWord(sFile)
            Case modEnumerations.ReportsEnum.Equipment
                If bActive Then ActiveEquipmentWord(sFile) Else EquipmentRecordsWord(sFile)
            Case modEnumerations.ReportsEnum.Projects
                If bActive Then ActiveProjectsWord(sFile) Else ProjectsRecordsWord(sFile)
            Case modEnumerations.ReportsEnum.Vendors
                If bActive Then ActiveSourcesWord(sFile) Else SourcesRecordsWord(sFile)
        End Select
        ' Later summaries and reports are of the open record again.
        giReportType = modEnumerations.eReportType.OneItem

        If File.Exists(sFile) Then
            RTFLoadDocument(rtfEdit, sFile)
            SetReportMargins()
            SetRTFPageStyle(rtfEdit)
            RTFAddPaginationFooter(rtfEdit, True)
        End If
    End Sub

    ''' <summary>
    ''' One-inch margins (25 mm when metric), in the unit SetRTFPageStyle reads them in.
    ''' </summary>
    Private Sub SetReportMargins()
        Dim nMargin As Single = If(udtGlobal.iUnits = eUNITS.METRIC, 25.0F, 1.0F)
        udtGuideText.marginLeft = nMargin
        udtGuideText.marginRight = nMargin
        udtGuideText.marginTop = nMargin
        udtGuideText.marginBottom = nMargin
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        PrintRTFDocument(True, PrintableComponentLink1)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        frmSaveReport.ShowDialog()
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        frmOpenReport.ShowDialog()
    End Sub

    ''' <summary>
    ''' Back to the screen of giWelcomeFlag's kind, or to the hub.
    ''' </summary>
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click
        Me.Dispose()
        ' A stash screen that Sources was opened over gets back the summary controls this took.
        Call LoadVendorsComboBox()
        Select Case giWelcomeFlag
            Case modEnumerations.ReportsEnum.Fabrics
                frmFabrics.MdiParent = frmMain
                frmFabrics.Show()
            Case modEnumerations.ReportsEnum.Notions
                frmNotions.MdiParent = frmMain
                frmNotions.Show()
            Case modEnumerations.ReportsEnum.Patterns
                frmPatterns.MdiParent = frmMain
                frmPatterns.Show()
            Case modEnumerations.ReportsEnum.Books
                frmPublications.MdiParent = frmMain
                frmPublications.Show()
            Case modEnumerations.ReportsEnum.Embroidery
                frmEmbroidery.MdiParent = frmMain
                frmEmbroidery.Show()
            Case modEnumerations.ReportsEnum.Equipment
                frmEquipment.MdiParent = frmMain
                frmEquipment.Show()
            Case modEnumerations.ReportsEnum.Projects
                frmProjects.MdiParent = frmMain
                frmProjects.Show()
            Case modEnumerations.ReportsEnum.Vendors
                frmVendors.MdiParent = frmMain
                frmVendors.Show()
            Case Else
                frmWelcome.MdiParent = frmMain
                frmWelcome.Show()
        End Select
    End Sub

End Class
