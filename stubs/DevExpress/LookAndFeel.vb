' Stand-in for the DevExpress WinForms library, written for this project. It holds only the
' members the program calls. This file: DevExpress.LookAndFeel. Skins are not drawn: the skin
' name is kept and nothing visible changes.

Imports System.ComponentModel

Namespace DevExpress.LookAndFeel

    ''' <summary>The LookAndFeel object of forms, scrollable panels, bar controllers and
    ''' DefaultLookAndFeel.</summary>
    Public Class LookAndFeelSettings
        Friend Sub New()
        End Sub

        Public Property SkinName As String = String.Empty
        Public Property UseDefaultLookAndFeel As Boolean = True

        ''' <summary>Keeps the skin name; the look of the controls does not change.</summary>
        Public Sub SetSkinStyle(skinName As String)
            Me.SkinName = If(skinName, String.Empty)
        End Sub
    End Class

    Public Class DefaultLookAndFeel
        Inherits Component

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property LookAndFeel As New LookAndFeelSettings()
    End Class

End Namespace
