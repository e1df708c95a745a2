Module modLicense

    Private sMsg As String
    Private iResponse As Int32
    Private sFileName As String

    'retrieves the current license status and starts the program
    'checks internet connectivity and reports any errors
    Friend Sub StartProgram()

        Try
            gbReleaseMode = True 'live data

            gbInternetConnection = modUtilities.IsConnectionAvailable()
            ' The same file is opened as the SQL Server Compact database that holds the Settings
            ' table, so if it is missing no license data can be read.
            sFileName = gsSystemPath + "\" + GetINIFile()

            Dim bValid As Boolean

            If System.IO.File.Exists(sFileName) = True Then

                'initialize the license ID and password
                GetLicenseID()
                'check current license status, only if internet connection is available
                If gbInternetConnection = True Then
                    ' GetLicenseID must run first because the status check sends the LicenseID and
                    ' LicensePW it loads. A returned, revoked or voided status deletes this file
                    ' and calls Application.Exit, which returns here, so the steps below still
                    ' run.
                    GetCurrentLicenseStatus()
                End If

                'get and load data from the Settings table
                'if bValid returns True, then license is valid for this computer
                'if bValid returns False, then license is either invalid for this computer or
                'doesn't exist. Launch the license dialog
                bValid = LoadLicenseRecord()
            Else
                'INI file doesn't exist, don't update any license values
                bValid = False
            End If

            ' This runs even when the file is missing, so a missing file ends in evaluation mode
            ' and the license screen.
            StatusChanged(bValid)

        Catch ex As Exception
            Dim Source As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(Source, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sets retail or evaluation mode from the activation result, then opens the welcome, update or
    ''' license screen inside frmMain.
    ''' </summary>
    Public Sub StatusChanged(result As Boolean)

        'True if launching the program for the first instance
        Dim bFirstInstance As Boolean = True
        Dim sDL As String = GetDownloadLink()

        ' A record with no license ID or password forces evaluation even when activation matched.
        ' VB compares Nothing as equal to String.Empty, so a Nothing password also counts as
        ' missing.
        If (udtGlobal.LicenseID = 0) Or (udtGlobal.LicensePW = String.Empty) Then
            result = False
        End If

        Try

            gbRetailMode = result
            Select Case gbRetailMode
                Case False
                    'records not found for current license, data evaluation
                    udtGlobal.ProgramTitle = "Stitch-n-Stash - Evaluation"

                ' bFirstInstance is always True, so this case matches retail mode.
                Case bFirstInstance
                    'Not expired retail license (valid), program will initialize
                    udtGlobal.ProgramTitle = "Stitch-n-Stash v8 - " & udtGlobal.LastUpdate
            End Select

            ' The main window is shown before any child form so the welcome or license form opens
            ' inside it as an MDI child.
            frmMain.Show()

            If gbRetailMode = True Then
                ' LaunchInstance is saved as True on the first retail launch, so the update check
                ' only runs on later launches.
                If udtGlobal.LaunchInstance = False Then
                    'first instance of program
                    udtGlobal.LaunchInstance = True

                    'save the new launch value
                    UpdateSettings()

                    'give directions if Version 7 desktop database exists
                    If System.IO.Directory.Exists("C:\StitchNStash7") = True Then
                        sMsg = "If you are upgrading this program from Stitch-n-Stash v7, we strongly recommend that you review the Upgrade Wizard topic in Program Help. " & vbNewLine & vbNewLine
                        sMsg = sMsg & "You MUST run the Upgrade Wizard before adding any new data to Stitch-n-Stash v8."
                        CustomBox(sMsg, 1)

                    End If

                    frmWelcome.MdiParent = frmMain
                    frmWelcome.Show()
                Else
                    'program was launched before, check for an update if connected
                    If gbInternetConnection = True Then
                        If CheckForUpdate() = True Then
                            gbShowUpdate = True
                            sMsg = "There is an update for this program available.  Would you like to close this program and download this update?"
                            iResponse = CustomBox(sMsg, 2)
                            ' A result of 2 opens the download page and exits. Any other answer
                            ' continues to the welcome screen.
                            If iResponse = 2 Then
                                System.Diagnostics.Process.Start(sDL)
                                Application.Exit()
                            Else
                                frmWelcome.MdiParent = frmMain
                                frmWelcome.Show()
                            End If
                        Else
                            frmWelcome.MdiParent = frmMain
                            frmWelcome.Show()
                        End If
                    Else
                        frmWelcome.MdiParent = frmMain
                        frmWelcome.Show()
                    End If
                End If
            Else

                'data evaluation or license has expired, really doesn't matter which
                frmLicense1.MdiParent = frmMain
                frmLicense1.Show()

            End If

            frmMain.Cursor = Cursors.Default

        Catch ex As Exception
            Dim Source As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(Source, ex)
        End Try

    End Sub

End Module
