Module modUpgrade

    Private sMsg As String
    ''' <summary>
    ''' Runs the whole upgrade in order: copy the folders, convert the copied database, advance
    ''' the progress bar, report completion, then record the upgrade in the settings.
    ''' </summary>
    Friend Sub BeginUpgrade()
        Try
            ' Copy errors are handled inside CopySNSFiles; if any copy failed, the completion
            ' message and upgrade flag are skipped.
            If Not CopySNSFiles() Then Exit Sub
            ' The copied v7 database gets the v8 columns before anything writes to them.
            Call FieldUpdate()
            frmUpgrade.ProgressBar1.PerformStep()
            frmUpgrade.ProgressBar1.Update()

            sMsg = "The upgrade to Stitch-n-Stash v8 has been completed."
            ' ShowDialog blocks, so the bar is hidden and the upgrade flag saved only after the
            ' user closes the message.
            Call CustomBox(sMsg, MsgBoxOk)

            frmUpgrade.ProgressBar1.Visible = False

            ' Set before UpdateSettings so the saved settings include the upgraded state.
            udtGlobal.Upgraded = True
            Call UpdateSettings()

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies each known data folder from gsSNSPath to gsSystemPath. gsOldFilePath and
    ''' gsNewFilePath are overwritten for every folder and end up holding the last pair. Returns
    ''' False when a copy failed.
    ''' </summary>
    Friend Function CopySNSFiles() As Boolean
        ' One Try covers all folders, so the first failed copy skips every folder after it.
        Try
            gsOldFilePath = gsSNSPath & "\" & "Databases" & "\"
            gsNewFilePath = gsSystemPath & "\" & "Databases" & "\"
            ' A folder missing from the old version is skipped, not created empty.
            If System.IO.Directory.Exists(gsOldFilePath) Then
                ' Overwrite is True, so same-named files already in the new location are replaced;
                ' a missing target folder is created.
                My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
            End If
            gsOldFilePath = gsSNSPath & "\" & "Fabrics" & "\"
            gsNewFilePath = gsSystemPath & "\" & "Fabrics" & "\"
            If System.IO.Directory.Exists(gsOldFilePath) Then
                My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
            End If
            gsOldFilePath = gsSNSPath & "\" & "Notions" & "\"
            gsNewFilePath = gsSystemPath & "\" & "Notions" & "\"
            If System.IO.Directory.Exists(gsOldFilePath) Then
                My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
            End If
            gsOldFilePath = gsSNSPath & "\" & "Embroidery" & "\"
            gsNewFilePath = gsSystemPath & "\" & "Embroidery" & "\"
            If System.IO.Directory.Exists(gsOldFilePath) Then
                My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
            End If
            gsOldFilePath = gsSNSPath & "\" & "Equipment" & "\"
            gsNewFilePath = gsSystemPath & "\" & "Equipment" & "\"
            If System.IO.Directory.Exists(gsOldFilePath) Then
                My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
            End If
            gsOldFilePath = gsSNSPath & "\" & "Patterns" & "\"
            gsNewFilePath = gsSystemPath & "\" & "Patterns" & "\"
            If System.IO.Directory.Exists(gsOldFilePath) Then
                My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
            End If
            gsOldFilePath = gsSNSPath & "\" & "Publications" & "\"
            gsNewFilePath = gsSystemPath & "\" & "Publications" & "\"
            If System.IO.Directory.Exists(gsOldFilePath) Then
                My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
            End If
            gsOldFilePath = gsSNSPath & "\" & "Projects" & "\"
            gsNewFilePath = gsSystemPath & "\" & "Projects" & "\"
            If System.IO.Directory.Exists(gsOldFilePath) Then
                My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
            End If
            gsOldFilePath = gsSNSPath & "\" & "Stash" & "\"
            gsNewFilePath = gsSystemPath & "\" & "Stash" & "\"
            If System.IO.Directory.Exists(gsOldFilePath) Then
                My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
            End If
            gsOldFilePath = gsSNSPath & "\" & "Sources" & "\"
            gsNewFilePath = gsSystemPath & "\" & "Sources" & "\"
            If System.IO.Directory.Exists(gsOldFilePath) Then
                My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
            End If


            Return True
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Return False
        End Try
    End Function

End Module
