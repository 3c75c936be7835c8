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

    ''' <summary>A button shown beside the box of a ButtonEdit.</summary>
    Public Class EditorButton
        Implements DevExpress.XtraEditors.ButtonPanel.IBaseButton

        Public Sub New()
            Me.New(ButtonPredefines.Glyph)
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines, ByVal caption As String, ByVal width As Integer, ByVal enabled As Boolean,
                       ByVal visible As Boolean, ByVal isLeft As Boolean, ByVal imageLocation As DevExpress.XtraEditors.ImageLocation,
                       ByVal image As Image, ByVal shortcut As DevExpress.Utils.KeyShortcut,
                       ByVal appearance As DevExpress.Utils.SerializableAppearanceObject, ByVal toolTip As String, ByVal tag As Object,
                       ByVal superTip As DevExpress.Utils.SuperToolTip, ByVal enableImageTransparency As Boolean)
            Me.Kind = kind
            Me.Caption = caption
            Me.Enabled = enabled
            Me.Visible = visible
            Me.Image = image
        End Sub

        Public Property Kind As ButtonPredefines
        Public Property Caption As String = ""
        Public Property Image As Image
        Public Property Enabled As Boolean = True
        Public Property Visible As Boolean = True
    End Class

    ''' <summary>The buttons of a ButtonEdit; the editor redraws its buttons when the list changes.</summary>
    Public Class EditorButtonCollection
        Inherits Collection(Of EditorButton)

        Friend Event Changed As EventHandler

        Public Sub AddRange(ByVal buttons As EditorButton())
            For Each b As EditorButton In buttons
                Add(b)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As EditorButton)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As EditorButton)
            MyBase.SetItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal button As EditorButton)
            Me.Button = button
        End Sub

        Public ReadOnly Property Button As EditorButton
    End Class

    Public Delegate Sub ButtonPressedEventHandler(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)

    ''' <summary>One choice of a RadioGroup: the value it stands for and the text shown.</summary>
    Public Class RadioGroupItem
        Public Sub New(ByVal value As Object, ByVal description As String)
            Me.Value = value
            Me.Description = description
        End Sub

        Public Property Value As Object
        Public Property Description As String
    End Class

    ''' <summary>The items of a RadioGroup; the editor rebuilds its buttons when the list changes.</summary>
    Public Class RadioGroupItemCollection
        Inherits Collection(Of RadioGroupItem)

        Friend Event Changed As EventHandler

        Public Sub AddRange(ByVal items As RadioGroupItem())
            For Each it As RadioGroupItem In items
                Add(it)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As RadioGroupItem)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As RadioGroupItem)
            MyBase.SetItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A column of a lookup's drop-down list.</summary>
    Public Class LookUpColumnInfo
        Public Sub New(ByVal fieldName As String, ByVal caption As String, ByVal width As Integer,
                       ByVal formatType As DevExpress.Utils.FormatType, ByVal formatString As String, ByVal visible As Boolean,
                       ByVal alignment As DevExpress.Utils.HorzAlignment)
            Me.FieldName = fieldName
            Me.Caption = caption
            Me.Width = width
            Me.FormatType = formatType
            Me.FormatString = formatString
            Me.Visible = visible
            Me.Alignment = alignment
        End Sub

        Public Sub New(ByVal fieldName As String, ByVal caption As String, ByVal width As Integer,
                       ByVal formatType As DevExpress.Utils.FormatType, ByVal formatString As String, ByVal visible As Boolean,
                       ByVal alignment As DevExpress.Utils.HorzAlignment, ByVal sortOrder As DevExpress.Data.ColumnSortOrder,
                       ByVal allowSort As DevExpress.Utils.DefaultBoolean)
            Me.New(fieldName, caption, width, formatType, formatString, visible, alignment)
            Me.SortOrder = sortOrder
        End Sub

        Public Property FieldName As String
        Public Property Caption As String
        Public Property Width As Integer
        Public Property FormatType As DevExpress.Utils.FormatType
        Public Property FormatString As String
        Public Property Visible As Boolean
        Public Property Alignment As DevExpress.Utils.HorzAlignment
        Public Property SortOrder As DevExpress.Data.ColumnSortOrder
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
