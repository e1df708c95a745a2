Imports System.Drawing
''' <summary>
''' A fresh program folder for the tests, with both databases made from the shipped schemas, and
''' every message box answered at once (OK/No unless a test sets Reply) with its text kept.
''' </summary>
Public Module TestProgram

    Public ReadOnly Messages As New List(Of String)
    ''' <summary>2 answers Yes, 1 No/OK.</summary>
    Public Reply As Integer = 1
    Private bHooked As Boolean

    Public Sub NewProgramFolder()
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), "sns8test" & Guid.NewGuid().ToString("N"))
        For Each sSub As String In {"Databases", "Contents/HTML", "Help", "Fabrics/Images/Original", "Notions/Images/Original",
                "Embroidery/Images/Original", "Equipment/Images/Original", "Patterns/Images/Original",
                "Publications/Images/Original", "Projects/Images/Original", "Sources", "Stash/Images/Original"}
            Directory.CreateDirectory(Path.Combine(sFolder, sSub))
        Next
        MakeDatabase(Path.Combine(sFolder, "Databases", "SNS.sdf"), "SNS.sql")
        MakeDatabase(Path.Combine(sFolder, "SNS8.ini"), "SNS8.sql")
        gsSystemPath = sFolder
        gsHelpHTML = gsSystemPath & "\Contents\HTML\Help.html"
        udtGlobal.Program = "SNS8"
        GetDataSources()
        LoadSettings()
        Messages.Clear()
        Reply = 1
        If Not bHooked Then
            bHooked = True
            AddHandler MyProject.Forms.frmDialog.VisibleChanged, AddressOf Answer
        End If
    End Sub

    Private Sub MakeDatabase(ByVal sFile As String, ByVal sSchema As String)
        Dim psi As New ProcessStartInfo("sqlite3", """" & sFile & """") With {.UseShellExecute = False, .RedirectStandardInput = True}
        Dim p As Process = Process.Start(psi)
        p.StandardInput.Write(File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(TestProgram).Assembly.Location), sSchema)))
        p.StandardInput.Close()
        p.WaitForExit()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        Dim dlg As frmDialog = MyProject.Forms.frmDialog
        If dlg.Visible Then
            Messages.Add(dlg.lblInfo.Text)
            Dim btn As Button = If(dlg.btn0.Visible, dlg.btn0, If(Reply = 2, dlg.btn1, dlg.btn2))
            dlg.BeginInvoke(New MethodInvoker(AddressOf btn.PerformClick))
        End If
    End Sub

    ''' <summary>Runs act once the next modal window's loop is running.</summary>
    Public Sub WhenModal(ByVal act As Action)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               act()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Picks sFile in dlg once it is shown.</summary>
    Public Sub PickFileWhenModal(ByVal dlg As FileDialog, ByVal sFile As String)
        ' An empty folder to start in: Mono's dialog hangs on closing while it draws thumbnails.
        dlg.InitialDirectory = Path.Combine(gsSystemPath, "Help")
        WhenModal(Sub()
                      Dim fl = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                      CType(GetType(FileDialog).GetField("fileNameComboBox", fl).GetValue(dlg), ComboBox).Text = sFile
                      CType(GetType(FileDialog).GetField("openSaveButton", fl).GetValue(dlg), Button).PerformClick()
                  End Sub)
    End Sub

    ''' <summary>A 400 x 300 picture in the program folder.</summary>
    Public Function NewPicture() As String
        Dim sFile As String = Path.Combine(gsSystemPath, "photo.png")
        Using bmp As New Bitmap(400, 300)
            bmp.Save(sFile, Imaging.ImageFormat.Png)
        End Using
        Return sFile
    End Function

    ''' <summary>Raises the tree's NodeMouseClick on node, as a click on it does.</summary>
    Public Sub ClickNode(ByVal tv As TreeView, ByVal node As TreeNode)
        GetType(TreeView).GetMethod("OnNodeMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(tv, {New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0)})
    End Sub

    ''' <summary>The texts of the tree's top nodes, joined by commas.</summary>
    Public Function Names(ByVal tv As TreeView) As String
        Return String.Join(",", tv.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
    End Function

    ''' <summary>Raises a toolbar item's ItemClick as a click on it does.</summary>
    Public Sub ClickItem(ByVal item As DevExpress.XtraBars.BarButtonItem)
        Dim handlers As [Delegate] = CType(GetType(DevExpress.XtraBars.BarButtonItem).GetField("ItemClickEvent",
            Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(item), [Delegate])
        handlers.DynamicInvoke(item, New DevExpress.XtraBars.ItemClickEventArgs(item))
    End Sub

End Module
