''' <summary>
''' Helpers for the upgrade wizard: path checks, path splitting, recursive folder copies and a modal
''' message dialog. GetSubNodes depends on NormalizePath and InstrCount, and fills the shared
''' FileNodes array that callers read after it returns.
''' </summary>
Module modUtilities

	Friend FileNodes(20) As String

	Friend Sub VerifyPath(ByVal sPathFrom As String, ByRef bFileExists As Boolean)
		Try


			Dim sMsg As String
			Dim iSlashCt As Integer
			If sPathFrom = "" Then
				sMsg = "Please select the location of the previous version of the PatternMaster files."
				Call CustomBox(sMsg, MsgBoxOk)
				Exit Sub
			Else
				' The path is accepted only if it contains at least one "7"; bFileExists is left
				' untouched on every rejected path.
				iSlashCt = InstrCount(sPathFrom, "7")

				If iSlashCt = 0 Then
					sMsg = "A valid import file could not be found.  Please select another location or contact us for assistance."
					Call CustomBox(sMsg, MsgBoxOk)
					Exit Sub
				Else
					bFileExists = True

				End If
			End If
		Catch ex As Exception
			Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub

	Friend Function GetFileName(ByVal FileSpec As String) As String
		On Error Resume Next
		If Len(FileSpec) = 0 Then Exit Function

		Dim sTemp As String
		sTemp = StrReverse(FileSpec)
		' Reversing the string makes the last backslash the first one, so "C:\x\y.db" yields
		' "y.db".
		GetFileName = StrReverse(Left(sTemp, InStr(1, sTemp, "\") - 1))

	End Function

	Friend Function IsFolderEmpty(ByVal strPath As String) As Boolean
		If My.Computer.FileSystem.DirectoryExists(strPath) Then

			' Only files are counted, so a folder holding just subfolders counts as empty, while a
			' missing folder returns False.
			Dim aList() As String = IO.Directory.GetFiles(strPath)

			If aList.Length = 0 Then
				Return True

			Else
				Return False

			End If
		Else
			Return False

		End If
	End Function


	Friend Sub CopyFiles(ByVal FolderFrom As System.IO.DirectoryInfo, ByVal FolderTo As System.IO.DirectoryInfo)
		' Copy all files.
		Dim aFileList() As String = System.IO.Directory.GetFiles(FolderFrom.FullName)
		Dim iSubFolderList() As String = System.IO.Directory.GetDirectories(FolderFrom.FullName)
		Dim Element As Integer
		For Element = aFileList.GetLowerBound(0) To aFileList.GetUpperBound(0)
			' All files at this level are copied before any subfolder is entered.
			IO.File.Copy(aFileList(Element), FolderTo.FullName & "\" & New IO.FileInfo(aFileList(Element)).Name)
		Next

		'copy sub folders
		For Element = iSubFolderList.GetLowerBound(0) To iSubFolderList.GetUpperBound(0)
			Dim sSubFolderName As String = New IO.DirectoryInfo(iSubFolderList(Element)).Name
			Dim SubFolder As IO.DirectoryInfo = New IO.DirectoryInfo(FolderTo.FullName & "\" & sSubFolderName)
			' Each subfolder is created under the target before the recursive call copies files
			' into it.
			SubFolder.Create()
			CopyFiles(New IO.DirectoryInfo(FolderFrom.FullName & "\" & sSubFolderName), SubFolder)
		Next

	End Sub

	Friend Function GetSubNodes() As Integer
		Dim iPos1 As Integer = 0
		Dim iPos2 As Integer = 0
		' The trailing backslash added here lets every segment, including the last, end at a
		' backslash.
		udtGlobal.LastOpenPath = NormalizePath(udtGlobal.LastOpenPath)
		Dim iSlashCt As Integer = InstrCount(udtGlobal.LastOpenPath, "\")
		Dim sPath As String = udtGlobal.LastOpenPath
		Dim sString As String = ""
		' FileNodes is resized to one more slot than the segment count, and the last slot stays
		' empty.
		ReDim FileNodes(iSlashCt)
		For i As Integer = 0 To iSlashCt - 1
			If iPos1 = 0 Then
				iPos1 = 1
			Else
				iPos1 = iPos2 + 1
			End If
			' "C:\SNS\Data" becomes "C:\SNS\Data\", which has 3 backslashes, so FileNodes gets
			' "C:", "SNS" and "Data" and the function returns 3.
			iPos2 = InStr(iPos1, sPath, "\")
			If iPos2 > 0 Then sString = Mid(sPath, iPos1, iPos2 - iPos1)
			FileNodes(i) = sString
		Next i
		Return iSlashCt

	End Function

	Friend Function NormalizePath(ByVal strPath As String) As String
		If strPath <> String.Empty Then
			If Right(strPath, 1) <> "\" Then
				Return strPath & "\"
			Else
				Return strPath
			End If
		Else
			Return String.Empty
		End If

	End Function

	Friend Function InstrCount(ByVal source As String, ByVal Search As String) As Integer
		Dim sSearch As String
		If source <> String.Empty Then
			sSearch = Mid(Search, 2)
			' Each match shrinks the string by one character when Search is one character long, so
			' "a\b\" with "\" gives 4 - 2 = 2.
			Return Len(source) - Len(Replace(source, Search, sSearch))
		Else
			Return 0
		End If
	End Function


    Friend Function CustomBox(ByVal sInfo As String, ByVal bStyle As Integer) As Integer
        ' Any style other than 1, 2 or 3 keeps the buttons as the last call set them.
        Select Case bStyle
            Case 1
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

        frmDialog.lblInfo.Text = sInfo

        If frmDialog.Visible Then
            ' ShowDialog cannot open a form that is already visible, so it is hidden first.
            frmDialog.Visible = False
        End If
        frmDialog.ShowDialog()
        ' The result is whatever intMsgReturn holds once the dialog closes.
        CustomBox = intMsgReturn
    End Function

End Module
