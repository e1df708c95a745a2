''' <summary>
''' Shows photo giImageClicked (1-4) of the record type that is open (giWelcomeFlag): the original in
''' &lt;Kind&gt;\Images\Original\ where OpenImage saved one, else the copy in &lt;Kind&gt;\Images\. The
''' screens open it with Show or ShowDialog on the default instance.
''' </summary>
Public Class frmFullSize

    Private Sub frmFullSize_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
    End Sub

    ''' <summary>
    ''' The screens call Show (Equipment, Notions) or ShowDialog (the others) on the default
    ''' instance. A visible form ignores a second Show, so the photo is read again here; and
    ''' ShowDialog throws on a visible form, so a form still open from Show is closed first and the
    ''' dialog opens on a new default instance.
    ''' </summary>
    Public Shadows Sub Show()
        If Me.Visible Then
            LoadPhoto()
            Me.Activate()
        Else
            MyBase.Show()
        End If
    End Sub

    Public Shadows Function ShowDialog() As DialogResult
        If Me.Visible Then
            Me.Close()
            Return My.Forms.frmFullSize.ShowDialog()
        End If
        Return MyBase.ShowDialog()
    End Function

    Private Sub frmFullSize_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then LoadPhoto()
    End Sub

    Private Sub frmFullSize_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub picFullSize_Click(sender As Object, e As EventArgs) Handles picFullSize.Click
        Me.Close()
    End Sub

    Private Sub LoadPhoto()
        Dim sKind As String = ""
        Dim sImage As Object = Nothing
        Dim sFile As String

        Try
            ' Choose gives Nothing for a slot the record type does not have.
            Select Case giWelcomeFlag
                Case 0
                    sKind = "Fabrics"
                    sImage = Choose(giImageClicked, udtFabric.Image1, udtFabric.Image2)
                Case 1
                    sKind = "Notions"
                    sImage = Choose(giImageClicked, udtNotion.Image1, udtNotion.Image2)
                Case 2
                    sKind = "Patterns"
                    sImage = Choose(giImageClicked, udtPattern.Image1, udtPattern.Image2, udtPattern.Image3, udtPattern.Image4)
                Case 3
                    sKind = "Publications"
                    sImage = Choose(giImageClicked, udtBook.Image1, udtBook.Image2, udtBook.Image3, udtBook.Image4)
                Case 4
                    sKind = "Embroidery"
                    sImage = Choose(giImageClicked, udtEmbroidery.Image1, udtEmbroidery.Image2)
                Case 5
                    sKind = "Equipment"
                    sImage = Choose(giImageClicked, udtEquipment.Image1, udtEquipment.Image2)
                Case 6
                    sKind = "Projects"
                    sImage = Choose(giImageClicked, udtProject.Image1, udtProject.Image2, udtProject.Image3, udtProject.Image4)
            End Select

            Dim imgOld As Image = picFullSize.Image
            picFullSize.Image = Nothing
            If imgOld IsNot Nothing Then imgOld.Dispose()
            Me.Text = "Stitch-n-Stash"
            If CStr(sImage) = "" Then Exit Sub

            sFile = gsSystemPath & "\" & sKind & "\Images\Original\" & CStr(sImage)
            If Not IO.File.Exists(sFile) Then sFile = gsSystemPath & "\" & sKind & "\Images\" & CStr(sImage)
            If IO.File.Exists(sFile) Then
                picFullSize.Image = LoadImageFile(sFile)
                Me.Text = CStr(sImage)
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Class
