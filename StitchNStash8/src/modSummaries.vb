''' <summary>
''' Writes the HTML report for the selected record kind and shows it in the webPrint browser. The
''' file name comes from gsReportPath and gsReportName, which GetReportFileName sets. giWelcomeFlag
''' picks the record kind and giReportType picks the active-records writer or the full writer. After
''' the write, the file is loaded only if it exists, and its path is kept in gsReportDocLoad for
''' printing.
''' </summary>
Module modSummaries
    'Calls
    '1. modFilePaths    Module
    '2. PrintActiveEmbroideryRecordHTML() - modActiveHTML
    '3. PrintActiveEquipmentRecordHTML() - modActiveHTML
    '4. PrintActiveFabricRecordsHTML() - modActiveHTML
    '5. PrintActiveNotionRecordHTML() - modActiveHTML
    '6. PrintActivePatternRecordHTML() - modActiveHTML
    '7. PrintActiveBookRecordHTML() - modActiveHTML
    '8. PrintActiveProjectRecordHTML() - modActiveHTML

    Friend Sub LoadSummaries()
        ' Failures while naming, deleting, writing or navigating are all passed to GeneralError
        ' and are not passed up to the caller.
        Try

            'Get Report File Path and Name
            GetReportFileName() 'Populates gsReportPath and gsReportName. P#2

            Dim sFile As String

            Dim sReportPath As String = ""
            GetReportsFilePath(sReportPath) 'sReportPath gets a value not used

            ' For example, gsReportPath "out\" and gsReportName "Fabrics" give "out\Fabrics.html".
            ' No separator is inserted here, so gsReportPath must carry its own.
            sFile = gsReportPath & gsReportName & ".html"

            'This removes any existing file
            If System.IO.File.Exists(sFile) Then
                ' Deleting first means the later existence check can only find a file written
                ' during this call, never an old report.
                System.IO.File.Delete(sFile)
            End If

            ' A giWelcomeFlag outside the eight listed kinds runs no writer, so no file exists and
            ' nothing is loaded, yet gsReportDocLoad is still set to the path.
            Select Case giWelcomeFlag
                Case modEnumerations.ReportsEnum.Embroidery 'Embroideries
                    ' Only ReportTypeEnum.Active picks the active writer; any other giReportType
                    ' value, in every kind below, falls through to the full-record writer.
                    Select Case giReportType
                        Case modEnumerations.ReportTypeEnum.Active
                            PrintActiveEmbroideryRecordHTML(sFile)
                        Case Else
                            PrintEmbroideryRecordHTML(sFile)
                    End Select
                Case modEnumerations.ReportsEnum.Equipment 'Equipment
                    Select Case giReportType
                        Case modEnumerations.ReportTypeEnum.Active
                            PrintActiveEquipmentRecordHTML(sFile)
                        Case Else
                            PrintEquipmentRecordHTML(sFile)
                    End Select
                Case modEnumerations.ReportsEnum.Fabrics 'Fabrics
                    Select Case giReportType
                        Case modEnumerations.ReportTypeEnum.Active
                            PrintActiveFabricRecordsHTML(sFile)
                        Case Else
                            PrintFabricRecordHTML(sFile)
                    End Select
                Case modEnumerations.ReportsEnum.Notions 'Notions
                    Select Case giReportType
                        Case modEnumerations.ReportTypeEnum.Active
                            PrintActiveNotionRecordHTML(sFile)
                        Case Else
                            PrintNotionRecordHTML(sFile)
                    End Select
                Case modEnumerations.ReportsEnum.Patterns 'Patterns
                    Select Case giReportType
                        Case modEnumerations.ReportTypeEnum.Active
                            PrintActivePatternRecordHTML(sFile)
                        Case Else
                            PrintPatternRecordHTML(sFile)
                    End Select
                Case modEnumerations.ReportsEnum.Books 'Publications
                    Select Case giReportType
                        Case modEnumerations.ReportTypeEnum.Active
                            PrintActiveBookRecordHTML(sFile)
                        Case Else
                            PrintBookRecordHTML(sFile)
                    End Select
                Case modEnumerations.ReportsEnum.Projects 'Projects
                    Select Case giReportType
                        Case modEnumerations.ReportTypeEnum.Active
                            PrintActiveProjectRecordHTML(sFile)
                        Case Else
                            PrintProjectRecordHTML(sFile)
                    End Select
                Case modEnumerations.ReportsEnum.Vendors 'Vendors
                    Select Case giReportType
                        Case modEnumerations.ReportTypeEnum.Active
                            PrintActiveVendorsHTML(sFile)
                        Case Else
                            PrintVendorHTML(sFile)
                    End Select
            End Select

            ' Navigates only when the chosen writer actually produced the file, so the viewer is
            ' not pointed at a missing path.
            If System.IO.File.Exists(sFile) Then
                webPrint.Navigate(sFile)
            End If
            'need this when printing without loading viewer
            gsReportDocLoad = sFile
        Catch ex As Exception
            ' The running method's name is passed to GeneralError so that the error report names
            ' LoadSummaries.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
