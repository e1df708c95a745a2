' Stand-in for the DevExpress WinForms library, written for this project. It holds only the
' members the program calls. This file: DevExpress.XtraBars (the toolbar) and
' DevExpress.XtraBars.Docking2010.Views. The bar manager, bars and items are components; at
' BarManager.EndInit each bar becomes a WinForms ToolStrip placed in the top BarDockControl,
' each BarButtonItem a ToolStripButton (or a menu item under a BarSubItem's drop-down button),
' and a click on it raises the item's ItemClick.

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars

    Public Enum BarItemPaintStyle
        CaptionGlyph = 0
        CaptionInMenu
    End Enum

    Public Enum BarLinkUserDefines
        PaintStyle = 0
    End Enum

    Public Enum BarDockStyle
        Top = 0
    End Enum

    Public Enum BarCanDockStyle
        Top = 0
    End Enum

    Public Enum BarItemVisibility
        Always = 0
        Never
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub

        ''' <summary>The item clicked.</summary>
        Public ReadOnly Property Item As BarItem
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    ''' <summary>A link of an item into a bar or a sub-menu. Only the item and the paint style
    ''' are used; the other arguments are accepted and ignored.</summary>
    Public Class LinkPersistInfo
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub

        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.PaintStyle = paintStyle
        End Sub

        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, keyTip As String,
                       visible As Boolean, beginGroup As Boolean, mostRecentlyUsed As Boolean,
                       width As Integer, extra As Object, paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.PaintStyle = paintStyle
        End Sub

        Friend ReadOnly Property Item As BarItem
        Friend ReadOnly Property PaintStyle As BarItemPaintStyle
    End Class

    Public Class BarManagerCategory
        Public Sub New(name As String, guid As Guid)
            Me.Name = name
            Me.Guid = guid
        End Sub

        Friend ReadOnly Property Name As String
        Friend ReadOnly Property Guid As Guid
    End Class

    ''' <summary>Common base of bar items. Caption, image, Enabled and Visibility reach the
    ''' ToolStrip items built for the item, also when set after the toolbar is built.</summary>
    Public MustInherit Class BarItem
        Inherits Component

        Private _caption As String = String.Empty
        Private _enabled As Boolean = True
        Private _visibility As BarItemVisibility = BarItemVisibility.Always
        ' The ToolStrip items built for this item, each with True when it sits in a drop-down.
        Private ReadOnly _links As New Dictionary(Of ToolStripItem, Boolean)()

        Friend Sub New()
            ImageOptions = New DevExpress.Utils.ImageOptions(AddressOf UpdateLinks)
            ItemAppearance = New StateAppearances(AddressOf UpdateLinks)
            ItemInMenuAppearance = New StateAppearances(AddressOf UpdateLinks)
        End Sub

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, String.Empty)
                UpdateLinks()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                UpdateLinks()
            End Set
        End Property

        ''' <summary>Never hides the item.</summary>
        Public Property Visibility As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(value As BarItemVisibility)
                _visibility = value
                UpdateLinks()
            End Set
        End Property

        Public Property Id As Integer
        Public Property Name As String = String.Empty
        Public Property Tag As Object
        Public ReadOnly Property ImageOptions As DevExpress.Utils.ImageOptions
        Public ReadOnly Property ItemAppearance As StateAppearances
        Public ReadOnly Property ItemInMenuAppearance As StateAppearances

        ''' <summary>Makes the ToolStrip item for a link; inMenu is True inside a drop-down.</summary>
        Friend MustOverride Function CreateLink(inMenu As Boolean) As ToolStripItem

        Friend Sub AddLink(link As ToolStripItem, inMenu As Boolean)
            _links(link) = inMenu
            UpdateLink(link, inMenu)
        End Sub

        Private Sub UpdateLinks()
            For Each pair As KeyValuePair(Of ToolStripItem, Boolean) In _links
                UpdateLink(pair.Key, pair.Value)
            Next
        End Sub

        Private Sub UpdateLink(link As ToolStripItem, inMenu As Boolean)
            link.Text = _caption
            link.ToolTipText = _caption
            link.Image = ImageOptions.Image
            link.Enabled = _enabled
            link.Available = (_visibility <> BarItemVisibility.Never)
            Dim f As Font = If(inMenu, ItemInMenuAppearance.Normal.FontToUse, ItemAppearance.Normal.FontToUse)
            If f IsNot Nothing Then link.Font = f
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem

        Public Event ItemClick As ItemClickEventHandler

        Public Sub New()
        End Sub

        Public Property CategoryGuid As Guid

        Friend Overrides Function CreateLink(inMenu As Boolean) As ToolStripItem
            Dim link As ToolStripItem
            If inMenu Then
                link = New ToolStripMenuItem()
            Else
                link = New ToolStripButton() With {
                    .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText,
                    .TextImageRelation = TextImageRelation.ImageBeforeText
                }
            End If
            AddHandler link.Click, Sub(s, e) RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
            AddLink(link, inMenu)
            Return link
        End Function
    End Class

    ''' <summary>A drop-down button on the bar listing its own links.</summary>
    Public Class BarSubItem
        Inherits BarItem

        Public Sub New()
        End Sub

        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)()

        Friend Overrides Function CreateLink(inMenu As Boolean) As ToolStripItem
            Dim drop As ToolStripDropDownItem
            If inMenu Then
                drop = New ToolStripMenuItem()
            Else
                drop = New ToolStripDropDownButton() With {
                    .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText,
                    .TextImageRelation = TextImageRelation.ImageBeforeText
                }
            End If
            For Each info As LinkPersistInfo In LinksPersistInfo
                If info.Item IsNot Nothing Then drop.DropDownItems.Add(info.Item.CreateLink(True))
            Next
            AddLink(drop, inMenu)
            Return drop
        End Function
    End Class

    Public Class BarOptions
        Friend Sub New()
        End Sub

        Public Property AllowQuickCustomization As Boolean = True
        Public Property DisableClose As Boolean
        Public Property DisableCustomization As Boolean
        Public Property DrawBorder As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property UseWholeRow As Boolean
    End Class

    ''' <summary>One toolbar; it becomes a ToolStrip at BarManager.EndInit.</summary>
    Public Class Bar
        Inherits Component

        Public Sub New()
            BarAppearance = New StateAppearances(Nothing)
        End Sub

        Public ReadOnly Property BarAppearance As StateAppearances
        Public Property BarName As String = String.Empty
        Public Property CanDockStyle As BarCanDockStyle
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)()
        Public ReadOnly Property OptionsBar As New BarOptions()
        Public Property Text As String = String.Empty

        Friend Function CreateToolStrip() As ToolStrip
            Dim strip As New ToolStrip() With {
                .Text = Text,
                .Name = BarName,
                .Dock = System.Windows.Forms.DockStyle.Fill,
                .Stretch = OptionsBar.UseWholeRow,
                .GripStyle = If(OptionsBar.DrawDragBorder, ToolStripGripStyle.Visible, ToolStripGripStyle.Hidden)
            }
            Dim f As Font = BarAppearance.Normal.FontToUse
            If f IsNot Nothing Then strip.Font = f
            For Each info As LinkPersistInfo In LinksPersistInfo
                If info.Item IsNot Nothing Then strip.Items.Add(info.Item.CreateLink(False))
            Next
            Return strip
        End Function
    End Class

    ''' <summary>A docking area of the form (Panel); the top one holds the toolbar.</summary>
    Public Class BarDockControl
        Inherits Panel

        Public Sub New()
        End Sub

        Public Property Manager As BarManager
    End Class

    Public Class BarControllerBarProperties
        Friend Sub New()
        End Sub

        Public Property AllowLinkLighting As Boolean = True
    End Class

    Public Class BarControllerDockingProperties
        Friend Sub New()
        End Sub

        Public Property ViewStyle As Docking2010.Views.DockingViewStyle
    End Class

    ''' <summary>Holds the bars' look and feel; kept only.</summary>
    Public Class BarAndDockingController
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property LookAndFeel As New LookAndFeelSettings()
        Public ReadOnly Property PropertiesBar As New BarControllerBarProperties()
        Public ReadOnly Property PropertiesDocking As New BarControllerDockingProperties()

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Builds the toolbars on the form at EndInit.</summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Private _built As Boolean

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Bars As New List(Of Bar)()
        Public ReadOnly Property Categories As New List(Of BarManagerCategory)()
        Public Property Controller As BarAndDockingController
        Public ReadOnly Property DockControls As New List(Of BarDockControl)()
        Public Property Form As Control
        Public ReadOnly Property Items As New List(Of BarItem)()
        Public Property MaxItemId As Integer

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            If _built Then Return
            _built = True
            Dim top As BarDockControl = DockControls.Find(Function(d) d.Dock = System.Windows.Forms.DockStyle.Top)
            For Each b As Bar In Bars
                Dim strip As ToolStrip = b.CreateToolStrip()
                If top IsNot Nothing Then
                    If top.Height < strip.PreferredSize.Height Then top.Height = strip.PreferredSize.Height
                    top.Controls.Add(strip)
                    strip.BringToFront()
                ElseIf Form IsNot Nothing Then
                    strip.Dock = System.Windows.Forms.DockStyle.Top
                    Form.Controls.Add(strip)
                End If
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Docking2010.Views

    Public Enum DockingViewStyle
        Classic = 0
        Light
        Dark2013
    End Enum

End Namespace
