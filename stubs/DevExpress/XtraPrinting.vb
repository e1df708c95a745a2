' Stand-in for the DevExpress printing library, written for this project. It holds only the
' members the program calls, written from the way its callers use them (never recalled or looked
' up). This file: DevExpress.XtraPrinting. A link takes the pages of its component (a
' RichEditControl), the preview shows them in a plain window, and its Print button sends them to a
' printer through System.Drawing.Printing.

Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Layout

Namespace DevExpress.XtraPrinting

    ''' <summary>Commands are not carried out by the stand-in; the program passes a raw number.</summary>
    Public Enum PrintingSystemCommand
        None = 0
    End Enum

    Public Class PrintingSystem
        Inherits Component

        Private _preview As PrintPreviewFormEx
        Friend Pages As New List(Of LayoutPage)()

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>The preview window; a new one once the last has been closed.</summary>
        Public ReadOnly Property PreviewFormEx As PrintPreviewFormEx
            Get
                If _preview Is Nothing OrElse _preview.IsDisposed Then _preview = New PrintPreviewFormEx(Me)
                Return _preview
            End Get
        End Property

        Public Sub ExecCommand(command As PrintingSystemCommand)
        End Sub

        ''' <summary>Prints the pages on the printer the user picks.</summary>
        Friend Sub Print(owner As IWin32Window)
            Dim next_ As Integer
            Using pd As New PrintDocument(), dlg As New PrintDialog With {.Document = pd, .UseEXDialog = True}
                If dlg.ShowDialog(owner) <> DialogResult.OK Then Return
                AddHandler pd.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        e.Graphics.PageUnit = GraphicsUnit.Display
                        ' Display units are 1/100 inch; the page keeps 1/300 inch. The printer's
                        ' unprintable edge is taken back so the page sits where it is laid out.
                        e.Graphics.TranslateTransform(-e.PageSettings.HardMarginX, -e.PageSettings.HardMarginY)
                        Pages(next_).Draw(e.Graphics, 100.0F / 300.0F)
                        next_ += 1
                        e.HasMorePages = next_ < Pages.Count
                    End Sub
                next_ = 0
                If Pages.Count > 0 Then pd.Print()
            End Using
        End Sub
    End Class

    Public Class PrintableComponentLink
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>The control whose document is printed (a RichEditControl).</summary>
        Public Property Component As Object
        Public Property PrintingSystem As PrintingSystem

        ''' <summary>Lays the component's document out into the printing system's pages.</summary>
        Public Sub CreateDocument()
            Dim rich As RichEditControl = TryCast(Component, RichEditControl)
            If PrintingSystem Is Nothing Then PrintingSystem = New PrintingSystem()
            PrintingSystem.Pages = If(rich Is Nothing, New List(Of LayoutPage)(), New DocumentLayout(rich.Document).Pages())
        End Sub

        Public Sub ShowPreviewDialog()
            Dim f As PrintPreviewFormEx = PrintingSystem.PreviewFormEx
            f.ShowPages()
            f.ShowDialog()
        End Sub

        Public Sub ShowPreview()
            Dim f As PrintPreviewFormEx = PrintingSystem.PreviewFormEx
            f.ShowPages()
            f.Show()
            f.BringToFront()
        End Sub
    End Class

    ''' <summary>The preview window: the pages, a Print button and a Close button.</summary>
    Public Class PrintPreviewFormEx
        Inherits Form

        Private ReadOnly _ps As PrintingSystem
        Private ReadOnly _view As New PageView()

        Friend Sub New(ps As PrintingSystem)
            _ps = ps
            Text = "Print Preview"
            Size = New Size(900, 1000)
            StartPosition = FormStartPosition.CenterScreen
            Dim bar As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden}
            bar.Items.Add(New ToolStripButton("Print...", Nothing, Sub() _ps.Print(Me)))
            bar.Items.Add(New ToolStripButton("Close", Nothing, Sub() Close()))
            _view.Dock = DockStyle.Fill
            Controls.Add(_view)
            Controls.Add(bar)
        End Sub

        Public Property AllowFormSkin As Boolean
        Public ReadOnly Property LookAndFeel As New LookAndFeelSettings()

        Friend Sub ShowPages()
            _view.Pages = _ps.Pages
        End Sub
    End Class

End Namespace
