' Stand-in for DevExpress XtraEditors.Controls, Mask and ButtonPanel (outside code that can't be had):
' editor buttons, radio items, lookup columns and the settings enums the designer files use.
Imports System.Collections.ObjectModel

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph
        Combo
    End Enum

    Public Enum BorderStyles
        [Default]
        NoBorder
    End Enum

    Public Enum PictureSizeMode
        Clip
        Zoom
    End Enum

    Public Enum EditValueChangedFiringMode
        [Default]
        Buffered
    End Enum

    Public Enum FilterButtonShowMode
        [Default]
        SmartTag
    End Enum

    ''' <summary>A button shown beside the box of a ButtonEdit: its image, else its caption, else a glyph of its kind.</summary>
    Public Class EditorButton
        Implements DevExpress.XtraEditors.ButtonPanel.IBaseButton

        Public Sub New(Optional ByVal kind As ButtonPredefines = ButtonPredefines.Glyph)
            Me.Kind = kind
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines, ByVal caption As String, ByVal width As Integer, ByVal enabled As Boolean,
                       ByVal visible As Boolean, ByVal isLeft As Boolean, ByVal imageLocation As DevExpress.XtraEditors.ImageLocation,
                       ByVal image As Image, ByVal shortcut As DevExpress.Utils.KeyShortcut,
                       ByVal appearance As DevExpress.Utils.SerializableAppearanceObject, ByVal toolTip As String, ByVal tag As Object,
                       ByVal superTip As DevExpress.Utils.SuperToolTip, ByVal enableImageTransparency As Boolean)
            Me.Kind = kind
            Me.Caption = caption
            Me.Image = image
        End Sub

        Public Property Kind As ButtonPredefines
        Public Property Caption As String
        Public Property Image As Image
    End Class

    ''' <summary>The buttons or items of an editor's settings: tells the settings when one is added, so the editor redraws them.</summary>
    Public Class NotifyingCollection(Of T)
        Inherits Collection(Of T)

        Private ReadOnly _changed As Action

        Friend Sub New(ByVal changed As Action)
            _changed = changed
        End Sub

        Public Sub AddRange(ByVal items As T())
            For Each item As T In items
                Add(item)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item)
            _changed()
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>One choice of a RadioGroup: the value it stands for and the text shown.</summary>
    Public Class RadioGroupItem
        Public Sub New(ByVal value As Object, ByVal description As String)
            Me.Value = value
            Me.Description = description
        End Sub

        Public Property Value As Object
        Public Property Description As String
    End Class

    ''' <summary>A column of a lookup's drop-down list (ignored: the list shows the DisplayMember of each row).</summary>
    Public Class LookUpColumnInfo
        Public Sub New(ByVal fieldName As String, ByVal caption As String, ByVal width As Integer,
                       ByVal formatType As DevExpress.Utils.FormatType, ByVal formatString As String, ByVal visible As Boolean,
                       ByVal alignment As DevExpress.Utils.HorzAlignment, Optional ByVal sortOrder As DevExpress.Data.ColumnSortOrder = DevExpress.Data.ColumnSortOrder.None,
                       Optional ByVal allowSort As DevExpress.Utils.DefaultBoolean = DevExpress.Utils.DefaultBoolean.Default)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        Numeric
    End Enum

    ''' <summary>The input mask of a text editor (stored; the box takes any text).</summary>
    Public Class MaskProperties
        Public Property MaskType As MaskType
    End Class

End Namespace

Namespace DevExpress.XtraEditors.ButtonPanel

    ''' <summary>A button of a button panel (page buttons, editor buttons).</summary>
    Public Interface IBaseButton
    End Interface

End Namespace
