' Stand-in for the ProtectionPLUS4 licensing client (namespace com.softwarekey.Client.Compatibility),
' written for this project. It holds no key and reaches no server: every CallWebForm returns False at
' once, with AutomationClientErrorCode set to ServerUnreachable, so the program stays in evaluation
' mode. modLicenseNET.vb writes ProtectionPLUS4.X after "Imports com.softwarekey.Client.Compatibility",
' so ProtectionPLUS4 is a namespace inside that one.

Namespace com.softwarekey.Client.Compatibility.ProtectionPLUS4

    ''' <summary>Shared by the web-form classes: the answer of a server that cannot be reached.</summary>
    Friend NotInheritable Class Refusal

        ''' <summary>
        ''' "Invalid server response": ActivateOnline shows it as "unable to connect to the server for
        ''' activation".
        ''' </summary>
        Friend Const ServerUnreachable As Integer = 9105

        Private Sub New()
        End Sub

    End Class

    ''' <summary>Asks for the status of a licence (returned, revoked, void).</summary>
    Public Class GetLicenseStatus

        Private ReadOnly _url As String
        Private _status As String = String.Empty
        Private _errorCode As Integer

        Public Sub New(url As String)
            _url = url
        End Sub

        Public Property LicenseID As Integer
        Public Property Password As String

        ''' <summary>Always False: no server answers. Status stays empty.</summary>
        Public Function CallWebForm() As Boolean
            _status = String.Empty
            _errorCode = Refusal.ServerUnreachable
            Return False
        End Function

        Public ReadOnly Property Status As String
            Get
                Return _status
            End Get
        End Property

        Public ReadOnly Property AutomationClientErrorCode As Integer
            Get
                Return _errorCode
            End Get
        End Property

    End Class

    ''' <summary>Asks for activation codes for a licence and a computer.</summary>
    Public Class GetTcData

        Private ReadOnly _url As String
        Private _activationCode1 As Integer
        Private _activationCode2 As Integer
        Private _licenseUpdate As String = String.Empty
        Private _errorCode As Integer

        Public Sub New(url As String)
            _url = url
        End Sub

        Public Property LicenseID As Integer
        Public Property Password As String
        Public Property UserCode1 As Integer
        Public Property UserCode2 As Integer

        ''' <summary>Always False: no server answers, so no activation codes are handed out.</summary>
        Public Function CallWebForm() As Boolean
            _activationCode1 = 0
            _activationCode2 = 0
            _licenseUpdate = String.Empty
            _errorCode = Refusal.ServerUnreachable
            Return False
        End Function

        Public ReadOnly Property ActivationCode1 As Integer
            Get
                Return _activationCode1
            End Get
        End Property

        Public ReadOnly Property ActivationCode2 As Integer
            Get
                Return _activationCode2
            End Get
        End Property

        Public ReadOnly Property LicenseUpdate As String
            Get
                Return _licenseUpdate
            End Get
        End Property

        Public ReadOnly Property AutomationClientErrorCode As Integer
            Get
                Return _errorCode
            End Get
        End Property

    End Class

    ''' <summary>Posts the user's registration details.</summary>
    Public Class PostRegData

        Private ReadOnly _url As String

        Public Sub New(url As String)
            _url = url
        End Sub

        Public Property LicenseID As Integer
        Public Property Password As String
        Public Property LastName As String
        Public Property Phone As String
        Public Property Email As String

        ''' <summary>Always False: nothing is sent anywhere.</summary>
        Public Function CallWebForm() As Boolean
            Return False
        End Function

    End Class

    ''' <summary>Local computations of the client.</summary>
    Public NotInheritable Class PLUS4Methods

        Private Sub New()
        End Sub

        ''' <summary>
        ''' A code for a name (the program passes the computer name): a 32-bit FNV-1a hash of the
        ''' string's UTF-8 bytes, folded to a positive, non-zero Integer. The same name always gives the
        ''' same code, on any machine and in any run.
        ''' </summary>
        Public Shared Function GenerateUserCode2Value(name As String) As Integer
            Dim hash As UInteger = 2166136261UI
            For Each b As Byte In Text.Encoding.UTF8.GetBytes(If(name, String.Empty))
                hash = hash Xor b
                hash = CUInt((CULng(hash) * 16777619UL) And &HFFFFFFFFUL)
            Next
            Dim code As Integer = CInt(hash And &H7FFFFFFFUI)
            Return If(code = 0, 1, code)
        End Function

        ''' <summary>
        ''' Checks activation codes against the session and computer. With no key there is no valid
        ''' code, so the answer is always False and the out values are cleared.
        ''' </summary>
        Public Shared Function ValidateTriggerCode(code1 As Integer, code2 As Integer, sessionCode As Integer, computerCode As Integer,
                                                   triggerValue As Integer, ByRef value As Integer, ByRef tempCode2 As Integer,
                                                   ByRef instanceCount As Integer) As Boolean
            value = 0
            tempCode2 = 0
            instanceCount = 0
            Return False
        End Function

    End Class

End Namespace
