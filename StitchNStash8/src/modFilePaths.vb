''' <summary>
''' Maps the current stash category in gsStashType to report settings held in globals.
''' GetReportFileName copies the selected record's name into gsReportName. GetReportsFilePath sets
''' the report folder and returns an image folder, both under the program folder. Callers must set
''' gsStashType first.
''' </summary>
Module modFilePaths

    'used to determine correct location for specific reports
    Friend Sub GetReportFileName()

        ' Only eight categories are matched here; for any other value, including "Stash" and
        ' "Gallery", gsReportName keeps its previous value.
        Select Case gsStashType

            Case "Fabrics"
                gsReportName = udtFabric.Name

            Case "Notions"
                gsReportName = udtNotion.Name

            Case "Publications"
                gsReportName = udtBook.Name

            Case "Embroidery"
                gsReportName = udtEmbroidery.Name

            Case "Equipment"
                gsReportName = udtEquipment.Name

            Case "Projects"
                gsReportName = udtProject.Name

            Case "Patterns"
                gsReportName = udtPattern.Name

            Case "Sources"
                ' Sources reports take their name from the vendor record.
                gsReportName = udtVendor.Name

        End Select

    End Sub

    ''' <summary>
    ''' For example, with gsStashType "Fabrics" and gsSystemPath "X", gsReportPath becomes
    ''' "X\Fabrics\" and sImagePath becomes "X\Fabrics\Images\".
    ''' </summary>
    Friend Sub GetReportsFilePath(ByRef sImagePath As String)

        Select Case gsStashType

            Case "Fabrics"
                gsReportPath = gsSystemPath & "\Fabrics\"
                sImagePath = gsSystemPath & "\Fabrics\Images\"

            Case "Patterns"
                gsReportPath = gsSystemPath & "\Patterns\"
                sImagePath = gsSystemPath & "\Patterns\Images\"

            Case "Notions"
                gsReportPath = gsSystemPath & "\Notions\"
                sImagePath = gsSystemPath & "\Notions\Images\"

            Case "Embroidery"
                gsReportPath = gsSystemPath & "\Embroidery\"
                sImagePath = gsSystemPath & "\Embroidery\Images\"

            Case "Publications"
                gsReportPath = gsSystemPath & "\Publications\"
                sImagePath = gsSystemPath & "\Publications\Images\"

            Case "Equipment"
                gsReportPath = gsSystemPath & "\Equipment\"
                sImagePath = gsSystemPath & "\Equipment\Images\"

            Case "Projects"
                gsReportPath = gsSystemPath & "\Projects\"
                sImagePath = gsSystemPath & "\Projects\Images\"

            Case "Sources"
                ' sImagePath is not assigned here, so the caller's value passes through unchanged.
                gsReportPath = gsSystemPath & "\Sources\"
                'no images for sources

            Case "Stash"
                gsReportPath = gsSystemPath & "\Stash\"
                sImagePath = gsSystemPath & "\Stash\Images\"

            Case "Gallery"
                ' Gallery reports share the HTML folder with the help page, and sImagePath is left
                ' as passed in.
                gsReportPath = gsSystemPath & "\Contents\HTML\"


        End Select

    End Sub

End Module
