''' <summary>
''' Binds the shared tvReports field and print-control fields to controls on frmReport,
''' frmOpenReport or frmSaveReport, then fills tvReports with a fixed "Reports" root holding eight
''' category folders. A Load routine that sets tvReports must run before LoadReportFilesTreeView.
''' </summary>
Module modReportsControlArrays
    Friend tvReports As TreeView
    Private RootNode As TreeNode
    Private Nodx As TreeNode

    Friend Sub LoadReportControlArrays()

        rtfEdit = frmReport.rtfEdit
        webPrint = frmReport.webPrint
        ctrlPrintLink = frmReport.PrintableComponentLink1
        ctrlPrintSys = frmReport.PrintingSystem1
    End Sub

    ''' <summary>
    ''' Unlike LoadReportControlArrays, this also binds tvReports.
    ''' </summary>
    Friend Sub LoadOpenReportControlArrays()

        tvReports = frmOpenReport.tvReports
        ctrlPrintLink = frmReport.PrintableComponentLink1
        ctrlPrintSys = frmReport.PrintingSystem1
    End Sub

    ''' <summary>
    ''' Print-control fields keep whatever an earlier Load call set.
    ''' </summary>
    Friend Sub LoadSaveReportControlArrays()

        tvReports = frmSaveReport.tvReports
    End Sub

    Friend Sub LoadReportFilesTreeView()

        ' Clearing first keeps repeated calls from duplicating nodes.
        tvReports.Nodes.Clear()
        RootNode = tvReports.Nodes.Add("Reports")
        RootNode.ImageIndex = 0 ' Base directory
        RootNode.SelectedImageIndex = 0
        RootNode.Tag = "Reports"
        ' Each category node gets this root tag, not its own name.
        Dim sTag As String = RootNode.Tag.ToString()
        FillChildNode1(sTag, "Embroidery")
        FillChildNode1(sTag, "Equipment")
        FillChildNode1(sTag, "Fabrics")
        FillChildNode1(sTag, "Notions")
        FillChildNode1(sTag, "Patterns")
        FillChildNode1(sTag, "Projects")
        FillChildNode1(sTag, "Publications")
        FillChildNode1(sTag, "Sources")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        ' After Clear the root is the only top-level node, index 0.
        tvReports.SelectedNode = tvReports.Nodes(0)
    End Sub

    Private Sub FillChildNode1(ByVal sTag As String, ByVal sText As String)
        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = 1 ' Closed Directory
        Nodx.SelectedImageIndex = 2 ' Open Directory
        Nodx.Tag = sTag
    End Sub

End Module
