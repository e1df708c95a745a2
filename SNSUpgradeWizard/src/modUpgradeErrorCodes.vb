' Reports errors for the upgrade wizard. Both reporters build the same text block from the program
' title, the OS name, the current date and time, the routine name, and the exception's message and
' source. They then append that block to error.txt through ErrorLog. GeneralError also shows the
' block in a CustomBox dialog first. ErrorLog is the one writer to the log file and can optionally
' open the file afterwards.
Imports VB = Microsoft.VisualBasic
Module modUpgradeErrorCodes

    Friend Sub GeneralError(ByVal routineName As String, ByVal theError As System.Exception)
        'presents a dialog box explaining the error
        Dim myMessage As String

        'Load user/system info
        myMessage = udtGlobal.ProgramTitle & vbCrLf
        myMessage = myMessage & gsWinVer & vbCrLf
        myMessage = myMessage & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        myMessage = myMessage & "Error " & Err.Number.ToString & ": " & routineName & vbCrLf
        myMessage = myMessage & "Error: " & theError.Message & vbCrLf
        myMessage = myMessage & "Source: " & theError.Source & vbCrLf
        Dim sMessage As String
        sMessage = vbCrLf & "Please record this error and contact technical support."

        ' The dialog adds the request to contact support, but the logged copy below does not
        ' include it. The log instead gets a row of asterisks that separates one entry from the
        ' next.
        CustomBox(myMessage & sMessage, MsgBoxOk)

        myMessage = myMessage & vbCrLf & "*****************************************"

        ErrorLog(myMessage, False)

    End Sub
    Friend Sub GeneralErrorNoDialog(ByVal routineName As String, ByVal theError As System.Exception)

        Dim myMessage As String

        'Load user/system info
        myMessage = udtGlobal.ProgramTitle & " System Manager" & vbCrLf
        myMessage = myMessage & gsWinVer & vbCrLf
        myMessage = myMessage & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        myMessage = myMessage & "Error " & Err.Number.ToString & ": " & routineName & vbCrLf
        myMessage = myMessage & "Error: " & theError.Message & vbCrLf
        myMessage = myMessage & "Source: " & theError.Source & vbCrLf

        myMessage = myMessage & vbCrLf & "*****************************************"

        ErrorLog(myMessage, False)

    End Sub

    Friend Sub ErrorLog(ByVal ErrorMsg As String, ByVal bShowFile As Boolean)
        'Set true to remove existing log
        Dim bKill As Boolean = False
        Dim myFileName As String = gsSystemPath & "\error.txt"

        If System.IO.File.Exists(myFileName) And bKill = True Then
            VB.FileSystem.Kill(myFileName)
        End If

        ' File number 1 is fixed, so it must not already be open elsewhere when this runs. Append
        ' creates error.txt in the application folder if it is absent, and WriteLine stores the
        ' message as a quoted string.
        VB.FileSystem.FileOpen(1, myFileName, VB.OpenMode.Append)
        VB.FileSystem.WriteLine(1, ErrorMsg)
        VB.FileSystem.FileClose(1)

        'open error.txt
        If bShowFile Then
            If (System.IO.File.Exists(myFileName)) Then
                System.Diagnostics.Process.Start(myFileName)
            End If
        End If
    End Sub

End Module
