''' <summary>
''' Builds a fixed, nested help index in tvIndex with six bold top-level sections. SetHelpTree
''' drives three fill helpers, which share state through module fields. FillRootNode sets RootNode,
''' FillChildNode1 adds under that root and sets Nodx, and FillChildNode2 adds under Nodx, so call
''' order alone decides nesting.
''' </summary>
Module modHelpTrees

    'the help tree, pointed at frmHelp's tree when it loads
    Friend tvIndex As TreeView

    ''' <summary>
    ''' Nodx and Nodx1 hold the most recent second- and third-level nodes, and RootNode holds the
    ''' current section root.
    ''' </summary>
    Private Nodx As TreeNode
    Private Nodx1 As TreeNode
    Private RootNode As TreeNode

    Friend Sub SetHelpTree()

        FillRootNode(tvIndex, 0, "Help", "Stitch-n-Stash Help   ")

        FillChildNode1(1, "Technical Support")
        FillChildNode1(1, "System Tools")

        ' These go under System Tools, the last node added by FillChildNode1, not under Technical
        ' Support.
        FillChildNode2(4, "", "Back Up Files")
        FillChildNode2(4, "", "Program Updates")
        FillChildNode2(4, "", "Product Activation")
        FillChildNode2(4, "", "Upgrade Wizard")


        ' Expand the finished section before the next FillRootNode replaces RootNode.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        FillRootNode(tvIndex, 0, "Help", "Catalog Your Stash   ")
        FillChildNode1(1, "Enter Data")
        FillChildNode1(1, "Customize Lists")
        FillChildNode1(1, "Select Views")
        FillChildNode1(1, "Menu Functions")
        FillChildNode1(1, "Images")
        FillChildNode2(4, "", "Open Image")
        FillChildNode2(4, "", "Clear Image")
        FillChildNode2(4, "", "Full Size")
        FillChildNode1(1, "Color Palettes")

        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        FillRootNode(tvIndex, 0, "Help", "Report Editor   ")
        FillChildNode1(1, "Settings")

        Call RootNode.ExpandAll()
        Call RootNode.EnsureVisible()
        FillRootNode(tvIndex, 0, "Help", "Sources   ")

        FillRootNode(tvIndex, 0, "Help", "View Stash   ")
        FillChildNode1(1, "Search Stash")
        FillChildNode1(1, "Print Stash")

        Call RootNode.ExpandAll()
        Call RootNode.EnsureVisible()
        FillRootNode(tvIndex, 0, "Help", "Image Gallery   ")

        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        ' Select Stitch-n-Stash Help, the first root, so the tree opens on it.
        tvIndex.SelectedNode = tvIndex.Nodes(0)

    End Sub
    Private Sub FillRootNode(ByVal tv As TreeView, ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)

        RootNode = tv.Nodes.Add(sText)
        ' Taking the tree's own font means only the style changes.
        RootNode.NodeFont = New Font(tv.Font, FontStyle.Bold)
        RootNode.ImageIndex = imgIndex
        RootNode.SelectedImageIndex = imgIndex
        RootNode.Tag = sTag

    End Sub
    Private Sub FillChildNode1(ByVal imgIndex As Integer, ByVal sText As String)

        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex

    End Sub
    Private Sub FillChildNode2(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)

        ' Nodx must already be set by FillChildNode1; while it is Nothing, this line throws.
        Nodx1 = Nodx.Nodes.Add(sText)
        Nodx1.ImageIndex = imgIndex
        Nodx1.SelectedImageIndex = imgIndex
        Nodx1.Tag = sTag

    End Sub

End Module
