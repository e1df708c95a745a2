Imports com.softwarekey.Client.Compatibility

''' <summary>
''' Online activation: the product key (LicenseID-Password) and the user's details go to the
''' licensing server. Only a validated answer licenses this computer; otherwise the program stays
''' in evaluation mode.
''' </summary>
Public Class frmLicense

    Private Sub frmLicense_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Text = udtGlobal.ProgramTitle
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' GetLicenseID loaded any key already in the licence file.
            If udtGlobal.LicenseID <> 0 Then txtProductKey.Text = CStr(udtGlobal.LicenseID) & "-" & udtGlobal.LicensePW
            txtName.Text = udtGlobal.Name
            txtTelephone.Text = udtGlobal.Telephone
            txtEmail.Text = udtGlobal.Email
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        Dim sKey() As String
        Dim iLicenseID As Integer
        Dim sPassword As String
        Dim iSessionCode As Integer
        Dim iCompNo As Integer
        Dim sMsg As String

        Try
            ' The key is the licence ID and the password joined by a dash, e.g. 12345-ABCDEF.
            sKey = txtProductKey.Text.Trim().Split(New Char() {"-"c}, 2)
            If sKey.Length <> 2 OrElse Not Integer.TryParse(sKey(0), iLicenseID) OrElse sKey(1) = String.Empty Then
                sMsg = "Please enter your product key as it was given to you, e.g. 12345-ABCDEF."
                CustomBox(sMsg, 1)
                txtProductKey.Focus()
                Exit Sub
            End If
            sPassword = sKey(1)

            If Not IsValidEmailFormat(txtEmail.Text.Trim()) Then
                sMsg = "Please enter a valid email address."
                CustomBox(sMsg, 1)
                txtEmail.Focus()
                Exit Sub
            End If

            ' The session code is made once and kept in Settings.
            If Not Integer.TryParse(udtGlobal.SessionCode, iSessionCode) OrElse iSessionCode = 0 Then
                iSessionCode = New Random().Next(100000, 1000000)
                udtGlobal.SessionCode = CStr(iSessionCode)
            End If

            ' The same computer number LoadLicenseRecord checks at every start.
            iCompNo = ProtectionPLUS4.PLUS4Methods.GenerateUserCode2Value(Environment.MachineName)

            frmMain.Cursor = Cursors.WaitCursor
            Dim bActivated As Boolean = ActivateOnline(iLicenseID, sPassword, iSessionCode, iCompNo)
            frmMain.Cursor = Cursors.Default

            If Not bActivated Then
                sMsg = "Activation failed.  Your program could not be activated at this time." & vbCrLf & vbCrLf
                sMsg = sMsg & "Please check your product key and internet connection and try again, or contact technical support.  The program will continue in evaluation mode."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            ' SaveLicenseRecord writes the globals, and StatusChanged needs them set.
            udtGlobal.LicenseID = iLicenseID
            udtGlobal.LicensePW = sPassword
            SaveLicenseRecord(iCompNo)

            udtGlobal.Name = txtName.Text.Trim()
            udtGlobal.Telephone = txtTelephone.Text.Trim()
            udtGlobal.Email = txtEmail.Text.Trim()
            If gbInternetConnection Then PostUserData(iLicenseID, sPassword, udtGlobal.Name, udtGlobal.Telephone, udtGlobal.Email)
            UpdateSettings()

            sMsg = "Thank you.  Your program has been activated."
            CustomBox(sMsg, 1)

            Me.Dispose()
            StatusChanged(LoadLicenseRecord())
            ' frmMain sets its caption only when it loads.
            frmMain.Text = udtGlobal.ProgramTitle

        Catch ex As Exception
            frmMain.Cursor = Cursors.Default
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Dispose()
        frmLicense1.MdiParent = frmMain
        frmLicense1.Show()
    End Sub

End Class
