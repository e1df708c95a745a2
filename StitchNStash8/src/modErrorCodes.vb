Imports System.IO

Module modErrorCodes

    Friend Sub GeneralError(ByVal routineName As String, ByVal theError As Exception)

        ' The header holds the program title, update label and OS name, so each log entry
        ' identifies the build and system it came from.
        Dim sMessage As String = udtGlobal.ProgramTitle & ControlChars.CrLf
        Dim sMsg1 As String

        sMessage &= "Update: " & udtGlobal.LastUpdate & ControlChars.CrLf

        sMessage &= gsWinVer & ControlChars.CrLf

        'check if comma decimal is active
        If udtGlobal.iUnits = 1 And gbCommaSep Then
            sMessage &= "Units: " & udtGlobal.sUnits & " Decimal Setting: Comma" & ControlChars.CrLf
        End If

        sMessage &= "Date: " & DateString & " Time: " & TimeString & ControlChars.CrLf & ControlChars.CrLf

        ' The number comes from the VB Err object, not from theError, so it reflects whatever Err
        ' currently holds.
        sMessage &= "Error " & Err.Number & ": " & routineName & ControlChars.CrLf
        sMessage &= "Error: " & theError.Message & ControlChars.CrLf
        sMessage &= "Source: " & theError.Source & ControlChars.CrLf

        ' The support request is kept in its own string so it shows in the dialog but is never
        ' written to the log.
        sMsg1 = ControlChars.CrLf & "Please record this error and contact technical support."
        CustomBox(sMessage & sMsg1, eMessageBoxButtons.OK)

        ' The separator is added after the dialog is shown, so only log entries carry it.
        sMessage &= ControlChars.CrLf & "*****************************************"

        Call ErrorLog(sMessage, False)

    End Sub

    Friend Sub GeneralErrorNoDialog(ByVal routineName As String, ByVal theError As Exception)

        ' The " System Manager" suffix and the shorter decimal line set these silent entries apart
        ' from the dialog-backed ones in the same log.
        Dim sMessage As String = udtGlobal.ProgramTitle & " System Manager" & ControlChars.CrLf

        sMessage &= "Update: " & udtGlobal.LastUpdate & ControlChars.CrLf
        sMessage &= gsWinVer & ControlChars.CrLf

        'check if comma decimal is active
        If udtGlobal.iUnits = 1 And gbCommaSep Then

            sMessage &= "Decimal Setting: Comma" & ControlChars.CrLf

        End If

        sMessage &= "Date: " & DateString & " Time: " & TimeString & ControlChars.CrLf & ControlChars.CrLf

        sMessage &= "Error " & Err.Number & ": " & routineName & ControlChars.CrLf
        sMessage &= "Error: " & theError.Message & ControlChars.CrLf
        sMessage &= "Source: " & theError.Source & ControlChars.CrLf

        sMessage &= ControlChars.CrLf & "*****************************************"

        Call ErrorLog(sMessage, False)

    End Sub

    Friend Sub ErrorLog(ByVal ErrorMsg As String, ByVal bShowFile As Boolean)

        Dim strFile As String
        Dim bResetLog As Boolean = False

        strFile = gsSystemPath & "\error.txt"

        If File.Exists(strFile) And bResetLog Then
            Kill(strFile)
        End If

        ' Append mode creates the file when it is absent and keeps earlier entries; file number 1
        ' is used for open, write and close.
        FileOpen(1, strFile, OpenMode.Append)

        ' The FileSystem WriteLine writes the string wrapped in double quotes, so each entry
        ' appears quoted in the log.
        WriteLine(1, ErrorMsg)

        FileClose(1)

        If bShowFile Then
            If File.Exists(strFile) Then
                ' Starting the text file hands it to the shell, which opens it in its associated
                ' program.
                Process.Start(strFile)
            End If
        End If

    End Sub

End Module
