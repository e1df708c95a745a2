Option Explicit On
Imports System.Text
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

Module modUtilities

  Friend FileNodes(20) As String
  Friend gbCommaSep As Boolean = False
  Friend gbUseUSCulture As Boolean = False
  Friend Function IsValidEmailFormat(ByVal s As String) As Boolean
    ' The address must start and end its local part with a letter or digit and end with a 2 to 9
    ' letter domain suffix. Regex.IsMatch throws on Nothing.
    Return System.Text.RegularExpressions.Regex.IsMatch(s, "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$")
  End Function

  Friend Function IsConnectionAvailable() As Boolean
    ' If the network check throws, the result stays False.
    On Error Resume Next
    IsConnectionAvailable = My.Computer.Network.IsAvailable
  End Function

  Friend Function GetFileNameWithoutExtension(ByVal FileSpec As String) As String
    'this function will strip the file extension from a file spec
    GetFileNameWithoutExtension = System.IO.Path.GetFileNameWithoutExtension(FileSpec)
  End Function

  Friend Function ReplaceApostrophe(ByVal sOldText As String,
                                            ByVal sNewChar As String) As String
    'Searches string for the specified Character and 
    'replaces it with the New Character passed
    Dim i As Integer = 0
    Dim strNext As String = ""
    Dim j As Integer = 0
    Dim k As Integer = 0

    Dim strFindChar As String = "'"

    ' If an exception is reported, the function returns "".
    ReplaceApostrophe = ""

    Try
      'get the number instances of the character
      j = InstrCount(sOldText, strFindChar)
      If j > 0 Then
        ' search the string for the special character
        For i = 1 To Len(sOldText)
          ' The Mid$ statement overwrites in place and never changes the length, so the loop
          ' bounds and positions stay valid while replacing.
          strNext = Mid$(sOldText, i, 1)

          ' if special character is found...
          If strNext = strFindChar Then
            'get location of special character
            k = InStr(i, sOldText, strFindChar, CompareMethod.Text)
            ' replace special character with new character
            Mid$(sOldText, k, 1) = sNewChar
          End If
        Next
      End If

      ReplaceApostrophe = sOldText

    Catch ex As Exception
      GeneralError(MethodBase.GetCurrentMethod().Name, ex)
    End Try

  End Function
  Friend Function ReplaceSpace(ByVal sOldText As String, ByVal sNewChar As String) As String
    'Searches string for the specified Character and 
    'replaces it with the New Character passed
    Dim i As Integer
    Dim strNext As String
    Dim intCount As Integer

    Dim strFindChar As String = " "

    ' get the number instances of the character
    intCount = InstrCount(sOldText, strFindChar)
    If intCount > 0 Then
      Dim iLoc As Integer
      ' search the string for the special character
      For i = 1 To Len(sOldText)
        strNext = Mid$(sOldText, i, 1)

        ' if special character is found...
        If strNext = strFindChar Then
          'get location of special character
          iLoc = InStr(i, sOldText, strFindChar, CompareMethod.Text)
          ' replace special character with new character
          Mid$(sOldText, iLoc, 1) = sNewChar
        End If
      Next
    End If
    Return sOldText
  End Function

  Friend Function FileInUse(ByVal sFile As String) As Boolean
    'Tries to open a file specified for other processes 
    'to read/write.  If the file is already opened by 
    'another process with different sharing then the OS 
    'returns an error on opening and the function returns 
    'true, otherwise returns false. 
    'Requires System.IO
    FileInUse = False
    If File.Exists(sFile) Then
      ' LockReadWrite asks for exclusive access. An IOException means another process holds the
      ' file. A missing file returns False, and exceptions other than IOException reach the
      ' caller.
      Dim ff As Short = FreeFile()
      Try
        FileOpen(ff, sFile, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
        FileClose(ff)
      Catch ex As IO.IOException
        FileInUse = True
      Finally
        FileClose(ff)
      End Try
    End If
  End Function

  ''' <summary>
  ''' Existing target files are overwritten. Create does nothing when the folder already exists. Any
  ''' exception stops the copy and leaves already copied files in place.
  ''' </summary>
  Friend Sub CopyFiles(ByVal FolderFrom As DirectoryInfo,
                              ByVal FolderTo As DirectoryInfo)
    'This procedure will copy all files and folders from sFolderFrom to FolderTo
    'Reqires System.IO

    ' copy files from source folder to the target folder
    Dim i As Integer
    Dim sFiles() As String = Directory.GetFiles(FolderFrom.FullName)
    Dim sFolders() As String = Directory.GetDirectories(FolderFrom.FullName)

    For i = sFiles.GetLowerBound(0) To sFiles.GetUpperBound(0)
      File.Copy(sFiles(i), FolderTo.FullName & "\" &
        New FileInfo(sFiles(i)).Name, True)
    Next

    For i = sFolders.GetLowerBound(0) To sFolders.GetUpperBound(0)
      ' Get directory
      Dim sDir As String = New DirectoryInfo(sFolders(i)).Name
      ' Create directory if necessary and copy files
      Dim diSub As DirectoryInfo = New DirectoryInfo(FolderTo.FullName & "\" & sDir)
      diSub.Create()
      CopyFiles(New DirectoryInfo(FolderFrom.FullName & "\" & sDir), diSub)
    Next
  End Sub

  Friend Function GetFileExtension(ByVal FileSpec As String) As String
    'this function will return the file extension from a filename or path with a 
    'file name specified 
    GetFileExtension = System.IO.Path.GetExtension(FileSpec)
  End Function

  Friend Function IsEvenNum(ByRef iInput As Integer) As Boolean
    ' Right converts the number to text and checks its last digit, so a minus sign doesn't affect
    ' negative values. iInput is never changed.
    Select Case CInt(Microsoft.VisualBasic.Right(iInput, 1))
      Case 1, 3, 5, 7, 9
        IsEvenNum = False
      Case Else
        IsEvenNum = True
    End Select
  End Function
  Friend Sub KillTempFiles()
    'clean up any temporary files left over in the temp directory from the last time
    'the program ran

    If File.Exists(gsSystemPath & "\Fabrics\Fabric.html") Then
      Kill(gsSystemPath & "\Fabrics\Fabric.html")
    End If
    If File.Exists(gsSystemPath & "\Notions\Notion.html") Then
      Kill(gsSystemPath & "\Notions\Notion.html")
    End If
    If File.Exists(gsSystemPath & "\Embroidery\Embroidery.html") Then
      Kill(gsSystemPath & "\Embroidery\Embroidery.html")
    End If
    If File.Exists(gsSystemPath & "\Equipment\Equipment.html") Then
      Kill(gsSystemPath & "\Equipment\Equipment.html")
    End If
    If File.Exists(gsSystemPath & "\Patterns\Pattern.html") Then
      Kill(gsSystemPath & "\Patterns\Pattern.html")
    End If
    If File.Exists(gsSystemPath & "\Publications\Publication.html") Then
      Kill(gsSystemPath & "\Publications\Publication.html")
    End If
    If File.Exists(gsSystemPath & "\Projects\Project.html") Then
      Kill(gsSystemPath & "\Projects\Project.html")
    End If
    If File.Exists(gsSystemPath & "\Contents\HTML\gallery.html") Then
      Kill(gsSystemPath & "\Contents\HTML\gallery.html")
    End If
    If File.Exists(gsSystemPath & "\Sources\Source.html") Then
      Kill(gsSystemPath & "\Sources\Source.html")
    End If
    If File.Exists(gsSystemPath & "\Contents\HTML\Help.html") Then
      Kill(gsSystemPath & "\Contents\HTML\Help.html")
    End If
    If File.Exists(gsSystemPath & "\Stash\Stash.html") Then
      Kill(gsSystemPath & "\Stash\Stash.html")
    End If
  End Sub

  ''' <summary>
  ''' Only files are counted, so a folder holding just subfolders counts as empty. A missing folder
  ''' returns False.
  ''' </summary>
  Function IsFolderEmpty(ByVal strPath As String) As Boolean
    'the purpose of this function is to check to see if a folder is empty
    Dim myInfo As IO.DirectoryInfo
    Dim iFileCount As Integer
    Dim strFile As String = ""
    If My.Computer.FileSystem.DirectoryExists(strPath) Then
      Dim s1() As String = System.IO.Directory.GetFiles(strPath)
      iFileCount = s1.Length 'get the number of files in the folder
      If iFileCount = 0 Then 'if no files then return that this path is empty
        IsFolderEmpty = True
      Else
      End If
    Else
    End If
  End Function

  Friend Sub CopyFilesAndFolders(ByVal FolderFrom As DirectoryInfo,
                                        ByVal FolderTo As DirectoryInfo)
    'This procedure will copy all files and folders from sFolderFrom to FolderTo
    'Reqires System.IO

    ' copy files from source folder to the target folder
    Dim i As Integer
    ' The listing runs before the Try, so a missing source folder throws to the caller. Failures
    ' inside the Try are reported without a dialog, and copying stops at the first one.
    Dim sFiles() As String = Directory.GetFiles(FolderFrom.FullName)
    Dim sFolders() As String = Directory.GetDirectories(FolderFrom.FullName)

    Try

      For i = sFiles.GetLowerBound(0) To sFiles.GetUpperBound(0)
        File.Copy(sFiles(i), FolderTo.FullName & "\" &
          New FileInfo(sFiles(i)).Name, True)
      Next

      For i = sFolders.GetLowerBound(0) To sFolders.GetUpperBound(0)
        ' Get directory
        Dim sDir As String = New DirectoryInfo(sFolders(i)).Name
        ' Create directory if necessary and copy files
        Dim diSub As DirectoryInfo = New DirectoryInfo(FolderTo.FullName & "\" & sDir)
        diSub.Create()
        CopyFilesAndFolders(New DirectoryInfo(FolderFrom.FullName & "\" & sDir), diSub)
      Next

    Catch ex As Exception
      GeneralErrorNoDialog(MethodBase.GetCurrentMethod().Name, ex)
    End Try

  End Sub

  Friend Function GetSubNodes() As Integer

    'this routine will be called form the opening of the tree
    'only on the opening of all the files, not on additions or updates
    'this routine will obtain the number of folders located under the tree path
    'location

    Dim iLastNumber As Integer = 0
    Dim iCurNumber As Integer = 0
    Dim j As Integer = 0
    Dim sChar As String = ""
    GetSubNodes = 0  'assume cancellation

    Dim iNodeCount As Integer = 0
    Dim sResults() As String

    ' A trailing "\" guarantees every node ends with a separator, so the "\" count equals the node
    ' count. For example, "C:\Stash\Fabric" gives 3 nodes: "C:", "Stash", "Fabric".
    If Not udtGlobal.LastOpenPath.ToLower.EndsWith("\") Then
      udtGlobal.LastOpenPath = udtGlobal.LastOpenPath & "\"
    End If

    'get number of nodes in the LastOpenPath value
    iNodeCount = InstrCount(udtGlobal.LastOpenPath, "\")

    'parse the string - delimit it with the "\" character, this will
    'yield the number of nodes
    Dim sString As String = udtGlobal.LastOpenPath
    Dim sTempString As String = ""

    ' This resizes the shared array on every call, leaving one unused slot past the last node.
    ReDim FileNodes(iNodeCount)

    'now pare down the string to individual nodes
    For j = 0 To iNodeCount - 1
      ' iLastNumber = 0 marks the first pass. Later passes start just past the previous separator.
      If iLastNumber = 0 Then
        iLastNumber = 1
      Else
        iLastNumber = iCurNumber + 1
      End If

      iCurNumber = InStr(iLastNumber, sString, "\")
      If iCurNumber > 0 Then
        sTempString = Mid$(sString, iLastNumber, iCurNumber - iLastNumber)
      End If
      FileNodes(j) = sTempString
    Next

    Return iNodeCount

  End Function
  Friend Function GetYesNo(ByVal bStatus As Boolean) As String
    'this function will look at the boolean input and then compose a string to show
    'if the status boolean is true, then "Yes" otherwise "No"

    Select Case bStatus
      Case True
        GetYesNo = "Yes"
      Case Else
        GetYesNo = "No"
    End Select

  End Function
  Friend Function InstrCount(ByVal source As String, ByVal Search As String) As Integer
    'This function will return the number of occurences of the search
    'string in the source string.
    'Find the length in characters of the original string. This number will not change
    'during the rest of the procedure because the actual Replace is only taking place
    'temporarily.
    'Find the Length difference between the original string and the temp string.
    'The result will be amount of search strings passed in the original string times
    'the difference in size of the search and the replacement, in this case 1.

    Dim iCount As Integer = 0
    If source <> String.Empty Then
      ' Replacing each match with itself minus its first character makes the text one character
      ' shorter per match, so the length difference is the count. For example, "a'b'c" with "'"
      ' becomes "abc", and 5 - 3 = 2. Empty source returns 0.
      iCount = Len(source) - Len(Replace(source, Search, Mid$(Search, 2)))  ' replace the search string with the same string less its first character, which is one character shorter
    End If
    Return iCount
  End Function

  Friend Function IsFileExtensionValid(ByVal FileName As String) As Boolean
    'this function will check the file extension to insure only picture files are selected by the operator

    IsFileExtensionValid = False
    ' This matches the trailing letters, not a dot-separated extension, ignoring case.
    If FileName.ToLower.EndsWith("bmp") Then
      IsFileExtensionValid = True
      Exit Function
    ElseIf FileName.ToLower.EndsWith("jpg") Then
      IsFileExtensionValid = True
      Exit Function
    ElseIf FileName.ToLower.EndsWith("jpeg") Then
      IsFileExtensionValid = True
      Exit Function
    ElseIf FileName.ToLower.EndsWith("png") Then
      IsFileExtensionValid = True
      Exit Function
    ElseIf FileName.ToLower.EndsWith("gif") Then
      IsFileExtensionValid = True
      Exit Function
    End If

  End Function

  ''' <summary>
  ''' Only the apostrophe, ? and # are tested. The check stops at the first one found, shows one
  ''' OK-only message, and returns True.
  ''' </summary>
  Friend Function CheckIllegalChars(ByVal sPathText As String) As Boolean
    'invalid file and path characters for 98/ME/nt/2000/XP
    '\ / : * ? " < > |
    'note that on WinNT/2000 the path may be up to 32K characters long,
    'however each component of the path (between '\'s) cannot be
    'more than 255 characters
    CheckIllegalChars = False
    Try
      Dim iResult As Integer = 0
      Dim sBadChar As String = "'"

      'find the number of apostrophes in the input string
      iResult = InstrCount(sPathText, sBadChar)
      If iResult > 0 Then
        Dim strMessage As String = "The folder name contains an apostrophe which is an illegal character.  Please remove all apostrophes in the folder name before proceeding."
        Dim iReturn As Integer = CustomBox(strMessage, eMessageBoxButtons.OK)
        CheckIllegalChars = True
        Exit Function
      End If

      sBadChar = "?"
      'find the number of ? characters in the input string
      iResult = InstrCount(sPathText, sBadChar)
      If iResult > 0 Then
        Dim strMessage As String = "The folder name contains ? character which is an illegal character.  Please remove the ? in the folder name before proceeding."
        Dim iReturn As Integer = CustomBox(strMessage, eMessageBoxButtons.OK)
        CheckIllegalChars = True
        Exit Function
      End If

      sBadChar = "#"
      'find the number of # characters in the input string
      iResult = InstrCount(sPathText, sBadChar)
      If iResult > 0 Then
        Dim strMessage As String = "The folder name contains # character which is an illegal character.  Please remove the # in the folder name before proceeding."
        Dim iReturn As Integer = CustomBox(strMessage, eMessageBoxButtons.OK)
        CheckIllegalChars = True
        Exit Function
      End If

    Catch ex As Exception
      GeneralError(MethodBase.GetCurrentMethod().Name, ex)
    End Try
  End Function

  Friend Function ReplaceBadChar(ByVal sOldText As String,
                                     ByVal sOldChar As String,
                                     ByVal sNewChar As String) As String
    'Searches string for the specified Character and
    'replaces it with the New Character passed
    Dim i As Integer = 0
    Dim strNext As String
    Dim iCount As Integer = 0
    Dim iLoc As Integer = 0

    iCount = InstrCount(sOldText, sOldChar)
    If iCount > 0 Then
      ' search the string for the special character
      For i = 1 To Len(sOldText)
        strNext = Mid$(sOldText, i, 1)

        ' if special character is found...
        If strNext = sOldChar Then
          'get location of special character
          iLoc = InStr(i, sOldText, sOldChar, CompareMethod.Text)
          ' replace special character with new character
          Mid$(sOldText, iLoc, 1) = sNewChar
        End If
      Next
    End If

    Return sOldText

  End Function

  Friend Function CheckForInvalidCharacters(ByVal sOldText As String) As String

    ' Letters, digits, underscore and space are kept. Every other character becomes "_", so the
    ' length is unchanged.
    Dim sbValid As New StringBuilder
    For Each C As Char In sOldText
      If Char.IsLetterOrDigit(C) Or CStr(C) = "_" OrElse C = " "c Then
        sbValid.Append(C)
      Else
        sbValid.Append("_")
      End If
    Next

    Return sbValid.ToString

  End Function

  Friend Function ReplaceInvalidSearchChars(ByVal sOldText As String) As String
    'this function is added to prevent any search character that is not alpha numeric, also a hyphen, and underscore are allowed
    'from being processing into the search method

    Dim sbValid As New StringBuilder
    For Each C As Char In sOldText
      ' Unlike CheckForInvalidCharacters, a hyphen is kept and a space becomes "_". For example,
      ' "a b-c" becomes "a_b-c".
      If Char.IsLetterOrDigit(C) Or CStr(C) = "-" Or CStr(C) = "_" Then
        sbValid.Append(C)
      Else
        sbValid.Append("_")
      End If
    Next

    Return sbValid.ToString

  End Function

  Public Function EncryptDate() As String
    'this function will take the application install/today date and encode it
    'as the comparison key against the one in Demotime - if these don't match
    'then the operator ends up with a locked up program

    'need to deal with the case where there is a single value date xx/xx/xxxx not xx/xx/xx, this module will
    'will parse the date string and correct this (ADDED 01/22/2013)

    Dim sTodaysDate As String = Microsoft.VisualBasic.Today.ToShortDateString
    ' ToShortDateString follows the current culture. The padding below and the fixed positions 0,
    ' 3 and 6 expect a month/day/year date with "/" separators.
    If Not sTodaysDate.Length = 10 Then
      Dim iStart As Integer = sTodaysDate.IndexOf("/")
      Dim iEnd As Integer = sTodaysDate.LastIndexOf("/")
      ' iStart and iEnd are taken from the unpadded string. For "1/5/2013", iStart is 1 and iEnd
      ' is 3, so both inserts run and give "01/05/2013".
      If iStart = 1 Then
        sTodaysDate = sTodaysDate.Insert(0, "0")
      End If
      If iEnd - iStart = 2 Then
        sTodaysDate = sTodaysDate.Insert(3, "0")
      End If
      If Not sTodaysDate.Length = 10 Then
        sTodaysDate = sTodaysDate.Insert(sTodaysDate.Length - (iEnd + 1), "20")
      End If
    End If

    Dim sMonth(1) As Char
    Dim sDay(1) As Char
    Dim sYear(3) As Char
    sTodaysDate.CopyTo(0, sMonth, 0, 2)
    sTodaysDate.CopyTo(3, sDay, 0, 2)
    sTodaysDate.CopyTo(6, sYear, 0, 4)
    ' The key is day, month, year, then a literal 20. For example, "01/05/2013" gives
    ' "0501201320".
    EncryptDate = New String(sDay) & New String(sMonth) & New String(sYear) & 20

  End Function

  Friend Function CustomBox(ByVal sInfo As String, ByVal bStyle As Integer) As Integer
    'this function will display a custom message box with noted functionality of "okay" or
    'okay and cancel or yes and no buttons
    'this routine will also have all the possible messages passed to it
    'to prevent duplication of data
    'see the enumeration in the modStructures module

    Select Case bStyle
      Case 1  'okay

        frmDialog.btn0.Visible = True
        frmDialog.btn1.Visible = False
        frmDialog.btn2.Visible = False
        frmDialog.btn3.Visible = False
      Case 2
        frmDialog.btn0.Visible = False
        frmDialog.btn1.Visible = True
        frmDialog.btn2.Visible = True
        frmDialog.btn3.Visible = False
      Case 3
        frmDialog.btn0.Visible = False
        frmDialog.btn1.Visible = True
        frmDialog.btn2.Visible = True
        frmDialog.btn3.Visible = True
    End Select
    ' frmDialog is reused between calls, so the text must be set every time.
    frmDialog.lblInfo.Text = sInfo

    ' ShowDialog throws on a form that is already visible, so it is hidden first.
    If frmDialog.Visible = True Then
      frmDialog.Visible = False
    End If
    frmDialog.ShowDialog()

    ' The result is the module-level intMsgReturn as it stands after the dialog closes. This
    ' function never sets it.
    Return intMsgReturn

  End Function

  Friend Function RemoveFileExtension(ByVal FileSpec As String) As String
    'this routine will remove the file extension and the "." from a standard file

    If InStr(1, FileSpec, ".", CompareMethod.Text) > 0 Then
      ' This cuts at the first ".", so "a.b.txt" gives "a". The path part is kept, unlike
      ' GetFileNameWithoutExtension.
      RemoveFileExtension = Microsoft.VisualBasic.Left(FileSpec, InStr(1, FileSpec, ".") - 1)
    Else
      RemoveFileExtension = FileSpec
    End If

  End Function

End Module
