''' <summary>
''' The hub inside frmMain. Each screen it opens replaces it and shows it again when done.
''' </summary>
Public Class frmWelcome

    Private Sub frmWelcome_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' Set when a newer release was found at start; the button leads to the Updates tab.
            btnUpdate.Visible = gbShowUpdate
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The eight stash screens. Each button's Tag is the giWelcomeFlag of its screen.
    ''' </summary>
    Private Sub btnStash_Click(sender As Object, e As EventArgs) Handles btnFabrics.Click, btnNotions.Click, btnPatterns.Click,
        btnPublications.Click, btnEmbroidery.Click, btnEquipment.Click, btnProjects.Click, btnSources.Click

        Dim frm As Form = Nothing
        Try
            giWelcomeFlag = CInt(CType(sender, Control).Tag)
            Me.Dispose()
            Select Case giWelcomeFlag
                Case ReportsEnum.Fabrics
                    frm = frmFabrics
                Case ReportsEnum.Notions
                    frm = frmNotions
                Case ReportsEnum.Patterns
                    frm = frmPatterns
                Case ReportsEnum.Books
                    frm = frmPublications
                Case ReportsEnum.Embroidery
                    frm = frmEmbroidery
                Case ReportsEnum.Equipment
                    frm = frmEquipment
                Case ReportsEnum.Projects
                    frm = frmProjects
                Case ReportsEnum.Vendors
                    frm = frmVendors
            End Select
            frm.MdiParent = frmMain
            frm.Show()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click, btnUpdate.Click
        Me.Dispose()
        frmSettings.MdiParent = frmMain
        frmSettings.Show()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    ''' <summary>
    ''' Every kind of record in the current view, medium pictures on a medium page, opened in the
    ''' desktop's browser.
    ''' </summary>
    Private Sub btnGallery_Click(sender As Object, e As EventArgs) Handles btnGallery.Click
        Try
            frmMain.Cursor = Cursors.WaitCursor
            ' The loaders also test the screens' filters, which hide every record while unset (before
            ' any screen is opened) and otherwise hold the last screen's choice; the hub filters by
            ' the view only.
            With udtShow
                .ShowConstruction = "All" : .ShowColorFamily = "All" : .ShowType = "All" : .ShowCompany = "All"
                .ShowBodyType = "All" : .ShowCategory = "All" : .ShowAuthor = "All" : .ShowPublisher = "All"
                .ShowSubject = "All" : .ShowFormats = "All"
            End With
            GenerateCatalogHTML("All", udtShow.ShowView, "Medium", "Medium")
            Process.Start(gsSystemPath & "\Contents\HTML\gallery.html")
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            frmMain.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' frmMain's FormClosing saves the settings and backs up.
        frmMain.Close()
    End Sub

End Class
