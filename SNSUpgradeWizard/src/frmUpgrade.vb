''' <summary>
''' The wizard's window: the v7 folder (filled by frmBrowse), Upgrade and Exit. Once the v8
''' database records Upgraded, the upgrade stays off.
''' </summary>
Public Class frmUpgrade

    ''' <summary>
    ''' Upgraded is already read here because Main calls LoadSettings before Application.Run. When
    ''' it is set, Browse and Upgrade both go off and only Exit remains.
    ''' </summary>
    Private Sub frmUpgrade_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Text = udtGlobal.ProgramTitle
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            If udtGlobal.Upgraded Then
                btnBrowse.Enabled = False
                btnUpgrade.Enabled = False
                CustomBox("Stitch-n-Stash has already been upgraded to v8.", MsgBoxOk)
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        ' On OK, frmBrowse fills txtFolder, enables Upgrade and then disposes itself, so each
        ' Browse builds its folder tree afresh.
        frmBrowse.ShowDialog()
    End Sub

    Private Sub btnUpgrade_Click(sender As Object, e As EventArgs) Handles btnUpgrade.Click
        Try
            ' txtFolder holds the path frmBrowse last accepted. Both buttons go off before
            ' BeginUpgrade, and nothing here turns them back on.
            gsSNSPath = txtFolder.Text
            btnUpgrade.Enabled = False
            btnBrowse.Enabled = False
            ProgressBar1.Visible = True
            BeginUpgrade()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

End Class
