' Stand-in for DevExpress.Utils (outside code that can't be had): shared enums and appearance settings.

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
    End Enum

    Public Enum FormatType
        None
        Numeric
    End Enum

    Public Enum Locations
        [Default]
        Top
    End Enum

    ''' <summary>A keyboard shortcut of an editor button (ignored).</summary>
    Public Class KeyShortcut
        Public Sub New(ByVal key As Keys)
        End Sub
    End Class

    ''' <summary>A rich tooltip (never shown by the stand-in).</summary>
    Public Class SuperToolTip
    End Class

    ''' <summary>Display format of a value: its kind and a .NET format string.</summary>
    Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""
    End Class

    ''' <summary>Alignment and wrapping of a text (stored).</summary>
    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
        Public Property WordWrap As WordWrap
    End Class

    ''' <summary>Which appearance settings are meant to be used (stored).</summary>
    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    ''' <summary>
    ''' Font, colours, image and text options of a control or of a part of it. Owners listen to
    ''' Changed and hand the settings on to their Windows Forms control.
    ''' </summary>
    Public Class AppearanceObject
        Friend Event Changed As EventHandler

        Private _font As Font
        Private _foreColor As Color
        Private _backColor As Color
        Private _image As Image
        Private _imageAlign As ContentAlignment = ContentAlignment.MiddleCenter

        Public ReadOnly Property TextOptions As New TextOptions
        Public ReadOnly Property Options As New AppearanceOptions

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(ByVal value As Font)
                _font = value
                OnChanged()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(ByVal value As Color)
                _foreColor = value
                OnChanged()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(ByVal value As Color)
                _backColor = value
                OnChanged()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(ByVal value As Image)
                _image = value
                OnChanged()
            End Set
        End Property

        Public Property ImageAlign As ContentAlignment
            Get
                Return _imageAlign
            End Get
            Set(ByVal value As ContentAlignment)
                _imageAlign = value
                OnChanged()
            End Set
        End Property

        Private Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Hands the font and colours that were set on to a control.</summary>
        Friend Sub ApplyTo(ByVal target As Control)
            If _font IsNot Nothing Then target.Font = _font
            If Not _foreColor.IsEmpty Then target.ForeColor = _foreColor
            If Not _backColor.IsEmpty Then target.BackColor = _backColor
        End Sub
    End Class

    ''' <summary>The appearance of an editor button.</summary>
    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

End Namespace
