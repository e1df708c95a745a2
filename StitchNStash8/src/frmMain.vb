' Main window that applies skin, title and saved window state from udtGlobal on load, and on
' closing stores its state, closes the help window if shown, then calls UpdateSettings,
' KillTempFiles and AutoBackupFiles in that order.
Option Explicit On

Imports DevExpress.XtraEditors

Public Class frmMain
    ''' <summary>
    ''' Set again at the start of load and cleared in its Finally, so it is False once loading ends,
    ''' even after an error.
    ''' </summary>
    Private bIsLoading As Boolean = True
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        Try
            ' Stored first so the next load can choose between maximized and saved-size restore.
            udtGlobal.WindowState = Me.WindowState
            If gbShowHelp = True Then
                frmHelp.Close()
            End If

            UpdateSettings()
            KillTempFiles()
            AutoBackupFiles()
        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            ' Any failure skips the remaining close steps and is reported without a dialog.
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.Text = udtGlobal.ProgramTitle
            ' Saved size and position apply only when the window closed in Normal state; a window
            ' closed maximized opens maximized.
            If udtGlobal.WindowState = FormWindowState.Maximized Then
                Me.WindowState = FormWindowState.Maximized
            ElseIf udtGlobal.WindowState = FormWindowState.Normal Then
                Me.Size = udtGlobal.formMainSize
                Me.Location = udtGlobal.formMainPt
                If udtDisplay.Width < 1200 Then
                    ' Example: a 1024-wide display gives width 924, overriding the saved width.
                    Me.Width = udtDisplay.Width - 100
                End If
                If udtDisplay.Height < 825 Then
                    Me.Height = udtDisplay.Height - 100
                End If
            End If
        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(msg, ex)
        Finally
            bIsLoading = False
        End Try

    End Sub
End Class
