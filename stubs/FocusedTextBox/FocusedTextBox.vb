' Stand-in for the FocusedTextBox control (FocusedTextBox.FocusedTextBox), written for this project.
' A WinForms TextBox with the extra properties the designers set. While the box has the focus its
' background is EnterFocusColor; on leaving, the previous background comes back. The other options
' are kept as set; nothing in the program reads them back.

Imports System.Drawing
Imports System.Windows.Forms

Namespace FocusedTextBox

    Public Class FocusedTextBox
        Inherits TextBox

        Private _colorBeforeEnter As Color = Color.Empty

        Public Property CharacterOnly As Boolean
        Public Property EnterKey As Boolean
        Public Property Mandatory As Boolean
        Public Property NumericOnly As Boolean
        Public Property ReplaceApostrophe As Boolean
        Public Property ReplaceChar As Boolean
        Public Property ReplacePeriod As Boolean

        ''' <summary>When True, the whole text is selected as the box gets the focus.</summary>
        Public Property SelectAllText As Boolean

        ''' <summary>Background while the box has the focus; Color.Empty leaves the background alone.</summary>
        Public Property EnterFocusColor As Color = Color.Empty

        Public Property MandatoryColor As Color = Color.Empty

        Protected Overrides Sub OnEnter(e As EventArgs)
            If Not EnterFocusColor.IsEmpty Then
                _colorBeforeEnter = BackColor
                BackColor = EnterFocusColor
            End If
            If SelectAllText Then SelectAll()
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            ' The old background comes back only if nobody changed it while the box had the focus.
            If Not _colorBeforeEnter.IsEmpty Then
                If BackColor = EnterFocusColor Then BackColor = _colorBeforeEnter
                _colorBeforeEnter = Color.Empty
            End If
            MyBase.OnLeave(e)
        End Sub

    End Class

End Namespace
