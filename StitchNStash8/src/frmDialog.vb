''' <summary>
''' The message box behind CustomBox, in both programs. Each button puts its reply in
''' intMsgReturn: OK 1, Yes 2, No 1, Cancel 3. Closing it any other way (Esc) answers No.
''' </summary>
Public Class frmDialog

    Private Sub frmDialog_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then intMsgReturn = 1
    End Sub

    Private Sub btn0_Click(sender As Object, e As EventArgs) Handles btn0.Click, btn2.Click
        intMsgReturn = 1
        Me.Close()
    End Sub

    Private Sub btn1_Click(sender As Object, e As EventArgs) Handles btn1.Click
        intMsgReturn = 2
        Me.Close()
    End Sub

    Private Sub btn3_Click(sender As Object, e As EventArgs) Handles btn3.Click
        intMsgReturn = 3
        Me.Close()
    End Sub

    Private Sub frmDialog_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
