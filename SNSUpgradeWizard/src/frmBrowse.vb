' Lets the user pick a source folder from a tree of Desktop, Documents and the logical drives,
' then passes the choice back to frmUpgrade. Load builds the top level with FillTree, and
' selecting a node fires folderTree_AfterSelect, which refills that node's children from disk
' through subDirs. FillTree also walks a saved path one level at a time, selecting each level so
' its children get loaded before the next, deeper level is searched. A click checks the node's
' path with VerifyPath and stores it in gsPathFROM, and OK copies gsPathFROM into frmUpgrade and
' closes the form.
Imports System.IO

Public Class frmBrowse


    ''' <summary>
    ''' Starts True so node clicks are ignored until Load has finished building and selecting nodes.
    ''' </summary>
    Private bIsLoading As Boolean = True

    ''' <summary>
    ''' Set by SearchForNode and read by FillTree right after a successful search.
    ''' </summary>
    Dim SearchNode As TreeNode

    Dim varDirectory As String = ""
    Dim sPathFrom As String
    Private Sub frmBrowse_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            FillTree()
        Catch ex As System.Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' Cleared in Finally so clicks are accepted even if filling the tree failed.
            bIsLoading = False
        End Try
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            ' gsPathFROM holds the last clicked path that passed VerifyPath, because OK is only
            ' enabled after such a click.
            frmUpgrade.txtFolder.Text = gsPathFROM
            frmUpgrade.btnUpgrade.Enabled = True
            Me.Dispose()
        Catch ex As System.Exception
            Dim varProcName As String
            varProcName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(varProcName, ex)
        End Try
    End Sub


    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        ' Closes without touching frmUpgrade, so its folder and upgrade button keep their earlier
        ' state.
        Me.Dispose()

    End Sub

    Private Sub TreeView_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView.NodeMouseClick
        Dim bIsOK As Boolean

        Try

            'only process if the form is finished loading
            If bIsLoading = False Then
                ' Every node gets a Tag when it is added, holding a full path or the "Computer"
                ' marker.
                sPathFrom = e.Node.Tag.ToString
                'check to see if the path is valid
                VerifyPath(sPathFrom, bIsOK)
                If bIsOK = True Then
                    gsPathFROM = sPathFrom
                    btnOK.Enabled = True
                Else
                    btnOK.Enabled = False
                End If
            End If
        Catch ex As System.Exception
            Dim varProcName As String
            varProcName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(varProcName, ex)
        End Try
    End Sub

    Private Sub subDirs(Path As String)
        Dim dirs() As String
        Dim nodX As TreeNode
        Dim di As DirectoryInfo
        Dim Dir As String
        Dim curIdx As Integer
        Dim strNodeLabel As String
        Try

            ' Errors such as a denied folder or a drive that is not ready go to GeneralError, and
            ' the node is left with no children.
            dirs = IO.Directory.GetDirectories(Path)

            curIdx = TreeView.SelectedNode.Index

            For Each Dir In dirs
                di = New DirectoryInfo(Dir)
                strNodeLabel = di.Name

                ' Children are always added under the selected node, so this only works while the
                ' node being expanded is the one selected.
                nodX = TreeView.SelectedNode.Nodes.Add(strNodeLabel)
                nodX.ImageIndex = 5
                ' The full path is kept in the Tag, and the label shows only the last folder name.
                nodX.Tag = Dir
            Next
        Catch ex As System.Exception
            Dim varProcName As String
            varProcName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(varProcName, ex)
        End Try

    End Sub

    Private Sub FillTree()
        Dim intNodeCnt As Integer = 0
        Dim drives() As String
        Dim nodX As TreeNode
        Dim lp As Integer
        Dim intNodes As Integer
        Dim desktopNode As TreeNode
        Dim computerNode As TreeNode

        Try

            drives = IO.Directory.GetLogicalDrives()

            'add the desktop folder
            desktopNode = TreeView.Nodes.Add("Desktop")
            desktopNode.Tag = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            desktopNode.ImageIndex = 0 'set the image index for the image list in the vb.net form
            desktopNode.SelectedImageIndex = 0

            'add the documents folder
            nodX = TreeView.Nodes.Add("Documents")
            nodX.Tag = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            nodX.ImageIndex = 5 'set the image index for the image list in the vb.net form
            nodX.SelectedImageIndex = 6


            'add the computer folder
            computerNode = TreeView.Nodes.Add("Computer")
            computerNode.Tag = "Computer"
            computerNode.ImageIndex = 1  'set the image index for the image list in the vb.net form
            computerNode.SelectedImageIndex = 1

            ' add the drives to the computer folder of the treeview
            For lp = drives.GetLowerBound(0) To drives.GetUpperBound(0)
                nodX = computerNode.Nodes.Add(drives(lp))
                nodX.Tag = drives(lp)
                SetTVIcon(nodX)
                If LCase(nodX.Tag) = "c:\" Then
                    ' Selecting C:\ fires AfterSelect, which loads its subfolders so Expand has
                    ' something to show.
                    TreeView.SelectedNode = nodX
                    TreeView.SelectedNode.EnsureVisible()
                    TreeView.SelectedNode.Expand()
                End If
            Next

            'get a collection of the saved files
            intNodes = GetSubNodes()

            Static sSaveText As String = ""
            ' For example, if FileNodes held "C:", "Data" and "Sub", the first search text is
            ' "C:\Data".
            sSaveText = FileNodes(intNodeCnt) & "\" & FileNodes(intNodeCnt + 1)

            For intNodeCnt = 0 To intNodes - 1

                'if the directory is found from a previous search, select it

                If SearchForNode(sSaveText) = True Then
                    'make this node the selected one
                    TreeView.SelectedNode = SearchNode
                    'expand the node and ensure that it is visible
                    TreeView.SelectedNode.Expand()
                    TreeView.SelectedNode.EnsureVisible()

                    'set the globals
                    If TreeView.SelectedNode Is Nothing Then Exit Sub
                    varDirectory = TreeView.SelectedNode.Tag
                    If sSaveText.ToUpper = "C:\" Then

                    Else

                        ' Continuing the example, "C:\Data" becomes "C:\Data\Sub". If a search
                        ' fails, the text is not extended and later passes search for the same
                        ' path again.
                        sSaveText = sSaveText & "\" & FileNodes(intNodeCnt + 2)

                    End If
                End If

            Next

        Catch ex As System.Exception
            Dim varProcName As String
            varProcName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(varProcName, ex)
        End Try
    End Sub

    Private Sub folderTree_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView.AfterSelect
        Dim strNodeTag As String

        Try
            strNodeTag = TreeView.SelectedNode.Tag
            Select Case strNodeTag
                ' The Computer node is not a real path, and its drive children were added by
                ' FillTree.
                Case "Computer"

                Case Else
                    ' The children are cleared first so that selecting the same node again reloads
                    ' it without duplicate entries.
                    TreeView.SelectedNode.Nodes.Clear()
                    subDirs(strNodeTag)
            End Select

            TreeView.SelectedImageIndex = 6
        Catch ex As System.Exception
            Dim varProcName As String
            varProcName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(varProcName, ex)
        End Try

    End Sub

    Private Sub SetTVIcon(Nodx As TreeNode)
        ' Drive tags from GetLogicalDrives are short, such as "C:\" with 3 characters, so any tag
        ' longer than 4 characters gets the folder icons 5 and 6.
        If Len(Nodx.Tag) > 4 Then
            Nodx.ImageIndex = 5
            Nodx.SelectedImageIndex = 6
        Else
            Nodx.ImageIndex = DriveImageIndex(CStr(Nodx.Tag))
            Nodx.SelectedImageIndex = Nodx.ImageIndex
        End If

    End Sub

    Private Function DriveImageIndex(ByVal driveName As String) As Integer
        ' Every drive gets image 3, whatever the drive name is.
        Dim dImage As Integer = 3

        Return dImage
    End Function

    Public Function SearchForNode(ByVal strNodeTag As String) As Boolean

        ' The match is kept in SearchNode as well as being reported, because FillTree selects that
        ' node next.
        SearchNode = FindNode(strNodeTag)

        If Not SearchNode Is Nothing Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Function FindNode(ByVal strNodeTag As String) As TreeNode
        ' Searches depth first in tree order with an exact, case-sensitive comparison of the Tag
        ' string, and the first match wins, so "c:\data" does not match "C:\Data".
        For Each node As TreeNode In TreeView.Nodes
            If node.Tag.ToString() = strNodeTag Then
                Return node
            Else
                Dim nodeInNode As TreeNode = FindNodeRecursive(node,
                    strNodeTag)

                If Not nodeInNode Is Nothing Then
                    Return nodeInNode
                End If
            End If
        Next
        Return Nothing
    End Function

    Private Function FindNodeRecursive(ByVal n As TreeNode,
    ByVal strNodeTag As String) As TreeNode
        Dim node As TreeNode

        ' Only nodes whose children have already been loaded can be reached here, because children
        ' are added when a node is selected.
        For Each node In n.Nodes
            If node.Tag.ToString() = strNodeTag Then
                Return node
            Else
                Dim nodeInNode As TreeNode = FindNodeRecursive(node,
                    strNodeTag)

                If Not nodeInNode Is Nothing Then
                    Return nodeInNode
                End If
            End If
        Next
        Return Nothing

    End Function
End Class
