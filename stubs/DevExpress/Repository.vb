' Stand-in for DevExpress XtraEditors.Repository (outside code that can't be had): the settings
' objects ("Properties") of the editors; the editor that owns one listens to its Changed event.
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>Settings of an editor (or of a grid column's editor).</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        ''' <summary>Raised when a setting the owning editor shows has changed.</summary>
        Friend Event Changed As EventHandler

        Public Sub New()
            AddHandler Appearance.Changed, Sub(s, e) OnChanged()
        End Sub

        Public Property Name As String
        Public Property AutoHeight As Boolean = True
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject

        Protected Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Public ReadOnly Property Mask As New DevExpress.XtraEditors.Mask.MaskProperties
        Public Property EditValueChangedFiringMode As EditValueChangedFiringMode
        Public Property HideSelection As Boolean = True
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Public ReadOnly Property Buttons As New NotifyingCollection(Of EditorButton)(AddressOf OnChanged)
    End Class

    ''' <summary>Settings of a SearchControl: the control it searches.</summary>
    Public Class RepositoryItemSearchControl
        Inherits RepositoryItemButtonEdit

        Public Property Client As Object
    End Class

    ''' <summary>The button of a SearchControl that clears its text.</summary>
    Public Class ClearButton
        Inherits EditorButton
    End Class

    ''' <summary>The search button of a SearchControl.</summary>
    Public Class SearchButton
        Inherits EditorButton
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem

        Public ReadOnly Property Items As New NotifyingCollection(Of RadioGroupItem)(AddressOf OnChanged)

        ''' <summary>Items per row; 0 puts them all in one row. Read when the items are placed.</summary>
        Public Property Columns As Integer
    End Class

    ''' <summary>A text shown under a track bar at a value (stored).</summary>
    Public Class TrackBarLabel
        Public Property Label As String
        Public Property Value As Integer
    End Class

    Public Class RepositoryItemTrackBar
        Inherits RepositoryItem

        Private _minimum As Integer
        Private _maximum As Integer = 10

        Public ReadOnly Property Labels As New List(Of TrackBarLabel)
        Public ReadOnly Property LabelAppearance As New DevExpress.Utils.AppearanceObject
        Public Property ShowValueToolTip As Boolean

        Public Property Minimum As Integer
            Get
                Return _minimum
            End Get
            Set(ByVal value As Integer)
                _minimum = value
                OnChanged()
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return _maximum
            End Get
            Set(ByVal value As Integer)
                _maximum = value
                OnChanged()
            End Set
        End Property

        ''' <summary>Read when the range is applied (the designer sets it before Minimum and Maximum).</summary>
        Public Property LargeChange As Integer = 5
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem

        Public Property SizeMode As PictureSizeMode
        Public Property BorderStyle As BorderStyles
        Public Property AllowFocused As Boolean = True
        Public Property ShowMenu As Boolean = True
    End Class

End Namespace
