' License prompt shown inside the main MDI window: on load it applies the program title and skin,
' and if the INI file is absent it disables activation and warns. The buttons open activation,
' start demonstration mode, quit, or open the purchase page or EULA.
Imports DevExpress.XtraEditors

Public Class frmLicense1
    Private Sub frmLicense1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Text = udtGlobal.ProgramTitle
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Dim sFile As String = gsSystemPath & "\" & GetINIFile()
            If Not IO.File.Exists(sFile) Then
                btnActivate.Enabled = False
                Dim sMsg As String = "The license file is missing or has been deactivated.  Please contact technical support for assistance."
                Dim iAns As Integer = CustomBox(sMsg, 1)
            End If
        Catch ex As Exception
            Dim Technique As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(Technique, ex)
        End Try
    End Sub

    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        ' The form is disposed before the activation form is shown, so nothing on this form may be
        ' used after this line.
        Me.Dispose()
        frmLicense.MdiParent = frmMain
        frmLicense.Show()
    End Sub

    Private Sub btnEvaluate_Click(sender As Object, e As EventArgs) Handles btnEvaluate.Click
        Try

            Dim sMsg As String = "You have chosen to run this program in demonstration mode." & vbCrLf & vbCrLf & "This program will not print or save while in demonstration mode."
            Dim iAns As Integer = CustomBox(sMsg, 1)

            ' Clearing the retail flag is what switches the program into demonstration mode.
            gbRetailMode = False
            Me.Dispose()
            frmWelcome.MdiParent = frmMain
            frmWelcome.WindowState = FormWindowState.Maximized
            frmWelcome.Show()


        Catch ex As Exception
            Dim Technique As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(Technique, ex)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' End in the Finally block terminates the application even if closing help or saving
        ' settings throws, and such errors are logged without a dialog.
        Try
            If gbShowHelp = True Then frmHelp.Close()
            UpdateSettings()
        Catch ex As Exception
            Dim Technique As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(Technique, ex)
        Finally
            End
        End Try
    End Sub

    Private Sub btnBuy_Click(sender As Object, e As EventArgs) Handles btnBuy.Click
        ' The purchase page opens only when an internet connection was detected; otherwise the
        ' click does nothing.
        If gbInternetConnection Then
            Process.Start("https://shop.example/stitch-n-stash")
        End If
    End Sub


    Private Sub linkEULA_Click(sender As Object, e As EventArgs) Handles linkEULA.Click
        Dim sFile As String = GetEULALink()
        If IO.File.Exists(sFile) Then
            Process.Start(sFile)
        End If
        ' The link is marked visited even when the EULA file is missing and nothing opened.
        linkEULA.LinkVisited = True
    End Sub
End Class
