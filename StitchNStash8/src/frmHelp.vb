''' <summary>
''' Program help: a window of its own beside frmMain, with the topic tree on the left and the topic
''' page, written to gsHelpHTML, on the right.
''' </summary>
Public Class frmHelp

    Private Sub frmHelp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.Location = udtGlobal.formHelpPt
            Me.Size = udtGlobal.formHelpSize
            gbShowHelp = True

            ' SetHelpTree fills the module's tvIndex and selects the first topic.
            modHelpTrees.tvIndex = Me.tvIndex
            SetHelpTree()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub tvIndex_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvIndex.AfterSelect
        Try
            ' Root labels carry trailing spaces; the topics are matched without them.
            GenerateHelpHTML(e.Node.Text.Trim())
            webHelp.Navigate(gsHelpHTML)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub frmHelp_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' UpdateSettings saves these.
        udtGlobal.formHelpPt = Me.Location
        udtGlobal.formHelpSize = Me.Size
        gbShowHelp = False
    End Sub

End Class
