' Stand-in for the DevExpress XtraEditors tile control (outside code that can't be had): tiles as Windows Forms buttons.

Namespace DevExpress.XtraEditors

    Public Enum TileItemSize
        ''' <summary>Two cells wide, one high.</summary>
        Wide = 3
    End Enum

    Public Enum TileItemContentAlignment
        MiddleRight = 6
    End Enum

    Public Enum TileItemImageScaleMode
        ''' <summary>Drawn at its own size.</summary>
        NoScale = 1
        ''' <summary>Scaled, keeping its proportions, to fit inside the tile.</summary>
        ZoomInside = 5
    End Enum

    Public Class TileItemElementImageOptions
        Public Property Image As Image
        Public Property ImageAlignment As TileItemContentAlignment
        Public Property ImageScaleMode As TileItemImageScaleMode
    End Class

    ''' <summary>A text and/or an image shown on a tile.</summary>
    Public Class TileItemElement
        Public Property Text As String
        Public ReadOnly Property ImageOptions As New TileItemElementImageOptions
    End Class

    Public Class TileItemEventArgs
        Inherits EventArgs
    End Class

    Public Class TileItem
        Public ReadOnly Property Elements As New List(Of TileItemElement)
        Public Property Id As Integer
        Public Property ItemSize As TileItemSize
        Public Property Name As String

        Public Event ItemClick As EventHandler(Of TileItemEventArgs)

        Friend Sub RaiseItemClick()
            RaiseEvent ItemClick(Me, New TileItemEventArgs())
        End Sub
    End Class

    Public Class TileGroup
        Public ReadOnly Property Items As New List(Of TileItem)
        Public Property Name As String
    End Class

    ''' <summary>Shows its groups' items as tiles (ItemSize pixels a cell); a click raises the item's ItemClick.</summary>
    Public Class TileControl
        Inherits FlowLayoutPanel

        Public Sub New()
            AutoScroll = True
        End Sub

        Public ReadOnly Property Groups As New List(Of TileGroup)
        Public Property ItemSize As Integer = 120
        Public Property MaxId As Integer

        ''' <summary>
        ''' Buttons are built only here, when the handle is created, so groups or items added
        ''' afterwards are not shown until the handle is created again; the DevExpress TileControl
        ''' shows such changes as they are made.
        ''' </summary>
        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            For Each c As Control In Controls.Cast(Of Control)().ToList()
                c.Dispose()
            Next
            For Each g In Groups
                For Each i In g.Items
                    Dim item As TileItem = i
                    Dim width As Integer = If(item.ItemSize = TileItemSize.Wide, ItemSize * 2 + 8, ItemSize)
                    Dim btn As Button = TileButtons.Make(item.Elements, New Size(width, ItemSize))
                    btn.Name = item.Name
                    btn.Tag = item
                    AddHandler btn.Click, Sub() item.RaiseItemClick()
                    Controls.Add(btn)
                Next
            Next
        End Sub
    End Class

    ''' <summary>Makes the button of one tile out of its elements: their texts, and the first image.</summary>
    Friend NotInheritable Class TileButtons

        Public Shared Function Make(ByVal elements As IEnumerable(Of TileItemElement), ByVal size As Size) As Button
            Dim btn As New Button With {.Size = size, .FlatStyle = FlatStyle.Flat, .BackColor = Color.FromArgb(0, 114, 198),
                .ForeColor = Color.White, .TextAlign = ContentAlignment.BottomLeft, .Margin = New Padding(4)}
            btn.FlatAppearance.BorderSize = 0
            btn.Font = New Font(btn.Font.FontFamily, 11.0F)
            btn.Text = String.Join(vbCrLf, elements.Where(Function(el) Not String.IsNullOrEmpty(el.Text)).Select(Function(el) el.Text))
            Dim withImage = elements.FirstOrDefault(Function(el) el.ImageOptions.Image IsNot Nothing)
            If withImage IsNot Nothing Then
                Dim opt = withImage.ImageOptions
                Dim img As Image = opt.Image
                If opt.ImageScaleMode = TileItemImageScaleMode.ZoomInside Then
                    Dim f As Double = Math.Min((size.Height - 24) / img.Width, (size.Height - 24) / img.Height)
                    img = New Bitmap(img, CInt(img.Width * f), CInt(img.Height * f))
                End If
                btn.Image = img
                ' The image always sits at the middle right, whatever ImageAlignment says, and
                ' only the first element with an image shows one; DevExpress places each element's
                ' own image by its ImageAlignment.
                btn.ImageAlign = ContentAlignment.MiddleRight
            End If
            Return btn
        End Function
    End Class

End Namespace
