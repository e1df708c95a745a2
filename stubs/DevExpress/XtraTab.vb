' Stand-in for the DevExpress WinForms library, written for this project. It holds only the
' members the program calls. This file: DevExpress.XtraTab (a TabControl and its pages).

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils

Namespace DevExpress.XtraTab

    ''' <summary>Header appearances of a tab page (and of all pages, on the tab control).</summary>
    Public Class PageAppearance
        Friend Sub New(changed As Action)
            Header = New AppearanceObject(changed)
            HeaderActive = New AppearanceObject(Nothing)
            HeaderHotTracked = New AppearanceObject(Nothing)
        End Sub

        Public ReadOnly Property Header As AppearanceObject
        Public ReadOnly Property HeaderActive As AppearanceObject
        Public ReadOnly Property HeaderHotTracked As AppearanceObject
    End Class

    Public Class TabPageChangedEventArgs
        Inherits EventArgs

        Public Sub New(page As XtraTabPage)
            Me.Page = page
        End Sub

        ''' <summary>The page selected now.</summary>
        Public ReadOnly Property Page As XtraTabPage
    End Class

    Public Delegate Sub TabPageChangedEventHandler(sender As Object, e As TabPageChangedEventArgs)

    ''' <summary>A tab control (TabControl). SelectedTabPage may be set before the page is added:
    ''' the page is selected once it is added, or at EndInit. SelectedPageChanged is raised when
    ''' the selected page changes after initialisation (by the user or by code).</summary>
    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private _pendingPage As XtraTabPage
        Private _initializing As Boolean
        Private _lastPage As TabPage

        Public Event SelectedPageChanged As TabPageChangedEventHandler

        Public Sub New()
            Appearance = New AppearanceObject(AddressOf ApplyAppearance)
            AppearancePage = New PageAppearance(AddressOf ApplyAppearance)
        End Sub

        ''' <summary>Replaces TabControl.Appearance (a TabAppearance), which the program does not
        ''' use.</summary>
        Public Shadows ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property AppearancePage As PageAppearance

        Public Property SelectedTabPage As XtraTabPage
            Get
                If _pendingPage IsNot Nothing Then Return _pendingPage
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                If value IsNot Nothing AndAlso Not TabPages.Contains(value) Then
                    _pendingPage = value
                Else
                    _pendingPage = Nothing
                    SelectedTab = value
                End If
            End Set
        End Property

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If _pendingPage IsNot Nothing AndAlso e.Control Is _pendingPage Then
                Dim page As XtraTabPage = _pendingPage
                _pendingPage = Nothing
                SelectedTab = page
            End If
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            Dim page As TabPage = SelectedTab
            If _initializing OrElse page Is _lastPage Then Return
            _lastPage = page
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(TryCast(page, XtraTabPage)))
        End Sub

        Private Sub ApplyAppearance()
            ' WinForms draws the headers with the control's font.
            Dim f As Font = If(AppearancePage?.Header.FontToUse, Appearance?.FontToUse)
            If f IsNot Nothing Then Font = f
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            If _pendingPage IsNot Nothing AndAlso TabPages.Contains(_pendingPage) Then
                Dim page As XtraTabPage = _pendingPage
                _pendingPage = Nothing
                SelectedTab = page
            End If
            _initializing = False
            _lastPage = SelectedTab
        End Sub
    End Class

    ''' <summary>A tab page (TabPage).</summary>
    Public Class XtraTabPage
        Inherits TabPage

        Public Sub New()
            Appearance = New PageAppearance(Nothing)
            ImageOptions = New DevExpress.Utils.ImageOptions(Nothing)
        End Sub

        Public ReadOnly Property Appearance As PageAppearance

        ''' <summary>Kept; WinForms tab headers show no image here.</summary>
        Public ReadOnly Property ImageOptions As DevExpress.Utils.ImageOptions
    End Class

End Namespace
