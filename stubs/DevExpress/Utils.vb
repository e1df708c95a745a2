' Stand-in for the DevExpress WinForms library, written for this project. It holds only the
' members the program calls. This file: DevExpress.Utils (the shared appearance and option
' objects, WordWrap, FormatType), DevExpress.Office (DocumentUnit) and
' DevExpress.Drawing.Printing (DXPaperKind).

Imports System.Drawing

Namespace DevExpress.Utils

    Public Enum WordWrap
        [Default] = 0
        Wrap = 1
    End Enum

    Public Enum FormatType
        None = 0
        Custom = 1
    End Enum

    ''' <summary>Colours and font of one part of a control. Every change calls back the owner,
    ''' which copies what it can show onto its WinForms base.</summary>
    Public Class AppearanceObject
        Private ReadOnly _changed As Action
        Private _backColor As Color = Color.Empty
        Private _foreColor As Color = Color.Empty
        Private _font As Font

        Friend Sub New(changed As Action)
            _changed = changed
            Options = New AppearanceOptions(AddressOf OnChanged)
            TextOptions = New TextOptions(AddressOf OnChanged)
        End Sub

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                OnChanged()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value
                OnChanged()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                OnChanged()
            End Set
        End Property

        Public ReadOnly Property Options As AppearanceOptions
        Public ReadOnly Property TextOptions As TextOptions

        ''' <summary>The font when it is set and UseFont is on, else Nothing.</summary>
        Friend ReadOnly Property FontToUse As Font
            Get
                If Options.UseFont AndAlso _font IsNot Nothing Then Return _font
                Return Nothing
            End Get
        End Property

        ''' <summary>The back colour when UseBackColor is on, else Color.Empty.</summary>
        Friend ReadOnly Property BackColorToUse As Color
            Get
                If Options.UseBackColor Then Return _backColor
                Return Color.Empty
            End Get
        End Property

        ''' <summary>The fore colour when UseForeColor is on, else Color.Empty.</summary>
        Friend ReadOnly Property ForeColorToUse As Color
            Get
                If Options.UseForeColor Then Return _foreColor
                Return Color.Empty
            End Get
        End Property

        Private Sub OnChanged()
            If _changed IsNot Nothing Then _changed()
        End Sub
    End Class

    Public Class AppearanceOptions
        Private ReadOnly _changed As Action
        Private _useBackColor, _useFont, _useForeColor, _useTextOptions As Boolean

        Friend Sub New(changed As Action)
            _changed = changed
        End Sub

        Public Property UseBackColor As Boolean
            Get
                Return _useBackColor
            End Get
            Set(value As Boolean)
                _useBackColor = value
                _changed()
            End Set
        End Property

        Public Property UseFont As Boolean
            Get
                Return _useFont
            End Get
            Set(value As Boolean)
                _useFont = value
                _changed()
            End Set
        End Property

        Public Property UseForeColor As Boolean
            Get
                Return _useForeColor
            End Get
            Set(value As Boolean)
                _useForeColor = value
                _changed()
            End Set
        End Property

        Public Property UseTextOptions As Boolean
            Get
                Return _useTextOptions
            End Get
            Set(value As Boolean)
                _useTextOptions = value
                _changed()
            End Set
        End Property
    End Class

    Public Class TextOptions
        Private ReadOnly _changed As Action
        Private _wordWrap As WordWrap

        Friend Sub New(changed As Action)
            _changed = changed
        End Sub

        Public Property WordWrap As WordWrap
            Get
                Return _wordWrap
            End Get
            Set(value As WordWrap)
                _wordWrap = value
                _changed()
            End Set
        End Property
    End Class

    ''' <summary>The appearance of the normal state (bars and bar items).</summary>
    Public Class StateAppearances
        Friend Sub New(changed As Action)
            Normal = New AppearanceObject(changed)
        End Sub

        Public ReadOnly Property Normal As AppearanceObject
    End Class

    ''' <summary>The image shown by a button, bar item or tab page.</summary>
    Public Class ImageOptions
        Private ReadOnly _changed As Action
        Private _image As Image

        Friend Sub New(changed As Action)
            _changed = changed
        End Sub

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                If _changed IsNot Nothing Then _changed()
            End Set
        End Property
    End Class

    ''' <summary>Display or edit format of a date editor (stored only).</summary>
    Public Class FormatInfo
        Public Property FormatType As FormatType
    End Class

End Namespace

Namespace DevExpress.Office

    ' Used by the report documents (DevExpress.XtraRichEdit, written separately).
    Public Enum DocumentUnit
        Document = 0
        Inch = 1
        Millimeter = 2
        Point = 3
    End Enum

End Namespace

Namespace DevExpress.Drawing.Printing

    ' Values are those of System.Drawing.Printing.PaperKind.
    Public Enum DXPaperKind
        Letter = 1
        A4 = 9
    End Enum

End Namespace
