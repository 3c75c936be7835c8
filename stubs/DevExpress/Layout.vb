' Stand-in for DevExpress XtraLayout (outside code that can't be had): a Panel that places each item's control, with its caption, at the item's bounds.

Namespace DevExpress.XtraLayout.Utils

    ''' <summary>Item or group padding, in the order left, right, top, bottom.</summary>
    Public Structure Padding
        Public Sub New(ByVal left As Integer, ByVal right As Integer, ByVal top As Integer, ByVal bottom As Integer)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
        End Sub

        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
    End Structure

    ''' <summary>
    ''' Only three values exist here, whereas DevExpress also defines OnlyInRuntime; IsShown treats
    ''' every value other than Always as hidden.
    ''' </summary>
    Public Enum LayoutVisibility
        Always
        Never
        OnlyInCustomization
    End Enum

End Namespace

Namespace DevExpress.XtraLayout

    ''' <summary>
    ''' Custom is the only value here, so every new item starts with SizeConstraintsType Custom,
    ''' whereas DevExpress also defines Default and SupportHorzAlignment and uses Default unless it
    ''' is set.
    ''' </summary>
    Public Enum SizeConstraintsType
        Custom
    End Enum

    ''' <summary>An entry of a layout: its bounds are in the design units of its group.</summary>
    Public MustInherit Class BaseLayoutItem
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property CustomizationFormText As String = ""
        Public Property Location As Point
        Public Property Size As Size
        Public Property TextSize As Size
        Public Property TextVisible As Boolean = True
        Public Property Visibility As Utils.LayoutVisibility = Utils.LayoutVisibility.Always
        Public Property AllowHotTrack As Boolean
        ''' <summary>
        ''' MinSize, MaxSize and SizeConstraintsType are only stored in this stub, since Arrange
        ''' never reads them, whereas DevExpress keeps an item between its MinSize and MaxSize when
        ''' SizeConstraintsType is Custom.
        ''' </summary>
        Public Property MinSize As Size
        Public Property MaxSize As Size
        Public Property SizeConstraintsType As SizeConstraintsType
        Public Property Padding As New Utils.Padding(2, 2, 2, 2)

        Friend ReadOnly Property IsShown As Boolean
            Get
                Return Visibility = Utils.LayoutVisibility.Always
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>An item that shows one control, with its Text as a caption when TextVisible.</summary>
    Public Class LayoutControlItem
        Inherits BaseLayoutItem

        Public Property Control As Control
        Public Property TextLocation As DevExpress.Utils.Locations
        Public Property TextToControlDistance As Integer = 5
        Public Property BestFitWeight As Integer
    End Class

    Public Class EmptySpaceItem
        Inherits BaseLayoutItem
    End Class

    Public Class SplitterItem
        Inherits BaseLayoutItem
    End Class

    ''' <summary>A group of items; with GroupBordersVisible it is drawn as a framed box with its caption.</summary>
    Public Class LayoutControlGroup
        Inherits BaseLayoutItem

        Public ReadOnly Property Items As New List(Of BaseLayoutItem)
        Public Property GroupBordersVisible As Boolean = True
        Public Property EnableIndentsWithoutBorders As DevExpress.Utils.DefaultBoolean

        Public Sub New()
            Padding = New Utils.Padding(10, 10, 10, 10)
        End Sub

        ''' <summary>Space between the group's bounds and its items: the padding for the root, none for any other group without borders.</summary>
        Friend Function Inset(ByVal isRoot As Boolean) As Utils.Padding
            Dim p As Utils.Padding = Padding
            If isRoot Then Return p
            If Not GroupBordersVisible Then Return New Utils.Padding()
            Return New Utils.Padding(p.Left + 2, p.Right + 2, p.Top + If(TextVisible, 21, 2), p.Bottom + 2)
        End Function

        ''' <summary>The design size its items take (their furthest right and bottom edges).</summary>
        Friend Function Extent() As Size
            Dim w As Integer = 0, h As Integer = 0
            For Each it As BaseLayoutItem In Items
                w = Math.Max(w, it.Location.X + it.Size.Width)
                h = Math.Max(h, it.Location.Y + it.Size.Height)
            Next
            Return New Size(w, h)
        End Function

        Friend Function FindItem(ByVal itemName As String) As BaseLayoutItem
            For Each it As BaseLayoutItem In Items
                If it.Name = itemName Then Return it
                Dim g As LayoutControlGroup = TryCast(it, LayoutControlGroup)
                If g IsNot Nothing Then
                    Dim found As BaseLayoutItem = g.FindItem(itemName)
                    If found IsNot Nothing Then Return found
                End If
            Next
            Return Nothing
        End Function
    End Class

    Public Class LayoutOptionsView
        Public Property HighlightFocusedItem As Boolean
    End Class

    Public Class OptionsCustomizationForm
        Public Property DesignTimeCustomizationFormPositionAndSize As Rectangle
    End Class

    ''' <summary>Moves focus to a layout item's control.</summary>
    Public Class FocusHelper
        Public Sub FocusElement(ByVal item As BaseLayoutItem, ByVal focus As Boolean)
            CType(CType(item, LayoutControlItem).Control, DevExpress.XtraEditors.TextEdit).Focus()
        End Sub
    End Class

    ''' <summary>
    ''' Places the controls of Root's items: the items' design bounds are stretched to fill the panel,
    ''' controls fill their item less its padding and caption; single-line editors keep their height.
    ''' </summary>
    Public Class LayoutControl
        Inherits Panel
        Implements ISupportInitialize

        Private _root As LayoutControlGroup
        Private _suspended As Boolean
        Private _lastFocused As Control
        Private ReadOnly _captions As New Dictionary(Of BaseLayoutItem, Label)
        Private ReadOnly _editHeights As New Dictionary(Of Control, Integer)
        Private ReadOnly _frames As New List(Of KeyValuePair(Of LayoutControlGroup, Rectangle))

        Public ReadOnly Property OptionsView As New LayoutOptionsView
        Public ReadOnly Property OptionsCustomizationForm As New OptionsCustomizationForm
        Public ReadOnly Property FocusHelper As New FocusHelper

        Public Property Root As LayoutControlGroup
            Get
                Return _root
            End Get
            Set(ByVal value As LayoutControlGroup)
                _root = value
                Arrange()
            End Set
        End Property

        ''' <summary>The focused control inside (the inner text box of a focused editor), else the last one focused.</summary>
        Public ReadOnly Property ActiveControl As Control
            Get
                Dim f As Control = FindFocused(Me)
                If f IsNot Nothing Then _lastFocused = f
                If _lastFocused IsNot Nothing AndAlso (_lastFocused.IsDisposed OrElse Not Contains(_lastFocused)) Then _lastFocused = Nothing
                Return _lastFocused
            End Get
        End Property

        Private Shared Function FindFocused(ByVal parent As Control) As Control
            For Each c As Control In parent.Controls
                If c.Focused Then Return c
                If c.ContainsFocus Then
                    Dim inner As Control = FindFocused(c)
                    If inner IsNot Nothing Then Return inner
                End If
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            TrackFocus(e.Control)
            ' A label that grows with its text may need another height when its text changes.
            If TypeOf e.Control Is DevExpress.XtraEditors.LabelControl Then AddHandler e.Control.TextChanged, Sub() Arrange()
        End Sub

        Private Sub TrackFocus(ByVal c As Control)
            AddHandler c.GotFocus, AddressOf ChildGotFocus
            AddHandler c.ControlAdded, AddressOf ChildControlAdded
            For Each child As Control In c.Controls
                TrackFocus(child)
            Next
        End Sub

        Private Sub ChildControlAdded(ByVal sender As Object, ByVal e As ControlEventArgs)
            TrackFocus(e.Control)
        End Sub

        Private Sub ChildGotFocus(ByVal sender As Object, ByVal e As EventArgs)
            _lastFocused = CType(sender, Control)
        End Sub

        ''' <summary>Also ISupportInitialize.BeginInit: items are not placed until EndUpdate.</summary>
        Public Sub BeginUpdate() Implements ISupportInitialize.BeginInit
            _suspended = True
        End Sub

        Public Sub EndUpdate() Implements ISupportInitialize.EndInit
            _suspended = False
            Arrange()
        End Sub

        ''' <summary>
        ''' Reads &lt;Layout&gt;&lt;Item Name="..." X=".." Y=".." Width=".." Height=".." Visible="true|false"/&gt;&lt;/Layout&gt;
        ''' and moves the named items (design units of their group); unknown names are passed over.
        ''' </summary>
        Public Sub RestoreLayoutFromStream(ByVal stream As IO.Stream)
            ' This stub reads only its own flat Item elements, whereas DevExpress restores the
            ' layout XML that its SaveLayoutToStream writes. A missing X, Y, Width or Height
            ' attribute reads as an empty string, which CInt cannot convert, so the load throws. A
            ' missing Visible attribute makes XmlConvert.ToBoolean throw too.
            Dim doc As New Xml.XmlDocument()
            doc.Load(stream)
            For Each el As Xml.XmlElement In doc.DocumentElement.SelectNodes("Item")
                Dim it As BaseLayoutItem = _root.FindItem(el.GetAttribute("Name"))
                If it Is Nothing Then Continue For
                it.Location = New Point(CInt(el.GetAttribute("X")), CInt(el.GetAttribute("Y")))
                it.Size = New Size(CInt(el.GetAttribute("Width")), CInt(el.GetAttribute("Height")))
                it.Visibility = If(Xml.XmlConvert.ToBoolean(el.GetAttribute("Visible")), Utils.LayoutVisibility.Always, Utils.LayoutVisibility.Never)
            Next
            Arrange()
        End Sub

        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            Arrange()
        End Sub

        Private Sub Arrange()
            If _root Is Nothing OrElse _suspended Then Exit Sub
            Dim ins As Utils.Padding = _root.Inset(True)
            Dim area As New Rectangle(ins.Left, ins.Top, ClientSize.Width - ins.Left - ins.Right, ClientSize.Height - ins.Top - ins.Bottom)
            If area.Width <= 0 OrElse area.Height <= 0 Then Exit Sub
            _frames.Clear()
            PlaceGroup(_root, area, True)
            Invalidate()
        End Sub

        ''' <summary>
        ''' The design bounds of the group's shown items, with the room of hidden ones given away: a hidden
        ''' item as wide as the group lifts the items below it; else its neighbour on the same row takes it.
        ''' </summary>
        Private Shared Function ShownBounds(ByVal g As LayoutControlGroup) As Dictionary(Of BaseLayoutItem, Rectangle)
            Dim rects As New Dictionary(Of BaseLayoutItem, Rectangle)
            For Each it As BaseLayoutItem In g.Items
                If it.IsShown Then rects(it) = New Rectangle(it.Location, it.Size)
            Next
            ' A label that grows downwards takes the height its wrapped text needs; the items below move down.
            For Each it As BaseLayoutItem In rects.Keys.ToList()
                Dim lbl = TryCast(TryCast(it, LayoutControlItem)?.Control, DevExpress.XtraEditors.LabelControl)
                If lbl Is Nothing OrElse lbl.AutoSizeMode <> DevExpress.XtraEditors.LabelAutoSizeMode.Vertical Then Continue For
                Dim r As Rectangle = rects(it)
                Dim grow As Integer = TextRenderer.MeasureText(lbl.Text, lbl.Font, New Size(r.Width, 0), TextFormatFlags.WordBreak).Height + 4 - r.Height
                If grow <= 0 Then Continue For
                For Each other As BaseLayoutItem In rects.Keys.ToList()
                    If rects(other).Y >= r.Bottom Then rects(other) = New Rectangle(rects(other).X, rects(other).Y + grow, rects(other).Width, rects(other).Height)
                Next
                rects(it) = New Rectangle(r.X, r.Y, r.Width, r.Height + grow)
            Next
            Dim fullWidth As Integer = g.Extent().Width
            For Each hidden As BaseLayoutItem In g.Items.Where(Function(i) Not i.IsShown).OrderByDescending(Function(i) i.Location.Y)
                Dim hr As New Rectangle(hidden.Location, hidden.Size)
                If hr.X = 0 AndAlso hr.Right >= fullWidth Then
                    For Each it As BaseLayoutItem In rects.Keys.ToList()
                        If rects(it).Y >= hr.Bottom Then rects(it) = New Rectangle(rects(it).X, rects(it).Y - hr.Height, rects(it).Width, rects(it).Height)
                    Next
                    Continue For
                End If
                For Each it As BaseLayoutItem In rects.Keys.ToList()
                    Dim r As Rectangle = rects(it)
                    If r.Y <> hr.Y OrElse r.Height <> hr.Height Then Continue For
                    If r.Right = hr.X Then
                        rects(it) = New Rectangle(r.X, r.Y, r.Width + hr.Width, r.Height)
                        Exit For
                    ElseIf r.X = hr.Right Then
                        rects(it) = New Rectangle(hr.X, r.Y, r.Width + hr.Width, r.Height)
                        Exit For
                    End If
                Next
            Next
            Return rects
        End Function

        ''' <summary>Stretches the group's shown items from their design extent onto area; hidden ones hide their controls.</summary>
        Private Sub PlaceGroup(ByVal g As LayoutControlGroup, ByVal area As Rectangle, ByVal shown As Boolean)
            Dim rects As Dictionary(Of BaseLayoutItem, Rectangle) = ShownBounds(g)
            Dim extW As Integer = 0, extH As Integer = 0
            For Each r As Rectangle In rects.Values
                extW = Math.Max(extW, r.Right)
                extH = Math.Max(extH, r.Bottom)
            Next
            Dim sx As Double = If(extW > 0, area.Width / extW, 1.0)
            Dim sy As Double = If(extH > 0, area.Height / extH, 1.0)
            For Each it As BaseLayoutItem In g.Items
                Dim d As Rectangle
                Dim itemShown As Boolean = shown AndAlso rects.TryGetValue(it, d)
                Dim r As Rectangle = Rectangle.Empty
                If itemShown Then
                    Dim x1 As Integer = area.X + CInt(Math.Round(d.X * sx))
                    Dim y1 As Integer = area.Y + CInt(Math.Round(d.Y * sy))
                    r = New Rectangle(x1, y1, area.X + CInt(Math.Round(d.Right * sx)) - x1, area.Y + CInt(Math.Round(d.Bottom * sy)) - y1)
                End If
                If TypeOf it Is LayoutControlGroup Then
                    Dim sg As LayoutControlGroup = CType(it, LayoutControlGroup)
                    If itemShown AndAlso sg.GroupBordersVisible Then _frames.Add(New KeyValuePair(Of LayoutControlGroup, Rectangle)(sg, r))
                    Dim gi As Utils.Padding = sg.Inset(False)
                    PlaceGroup(sg, New Rectangle(r.X + gi.Left, r.Y + gi.Top, Math.Max(0, r.Width - gi.Left - gi.Right), Math.Max(0, r.Height - gi.Top - gi.Bottom)), itemShown)
                ElseIf TypeOf it Is LayoutControlItem Then
                    PlaceItem(CType(it, LayoutControlItem), r, itemShown)
                End If
            Next
        End Sub

        Private Sub PlaceItem(ByVal it As LayoutControlItem, ByVal r As Rectangle, ByVal shown As Boolean)
            Dim ctl As Control = it.Control
            Dim caption As Label = Nothing
            _captions.TryGetValue(it, caption)
            Dim hasCaption As Boolean = it.TextVisible AndAlso Not String.IsNullOrEmpty(it.Text)
            If Not shown Then
                ctl.Visible = False
                If caption IsNot Nothing Then caption.Visible = False
                Exit Sub
            End If

            Dim p As Utils.Padding = it.Padding
            Dim inner As New Rectangle(r.X + p.Left, r.Y + p.Top, Math.Max(0, r.Width - p.Left - p.Right), Math.Max(0, r.Height - p.Top - p.Bottom))
            Dim cap As Rectangle = Rectangle.Empty
            If hasCaption Then
                If caption Is Nothing Then
                    caption = New Label With {.AutoSize = False, .BackColor = Color.Transparent}
                    _captions(it) = caption
                    Controls.Add(caption)
                End If
                caption.Text = it.Text
                If it.TextLocation = DevExpress.Utils.Locations.Top Then
                    Dim th As Integer = Math.Max(it.TextSize.Height, Font.Height + 4)
                    cap = New Rectangle(inner.X, inner.Y, inner.Width, th)
                    inner = New Rectangle(inner.X, inner.Y + th + it.TextToControlDistance, inner.Width, Math.Max(0, inner.Height - th - it.TextToControlDistance))
                    caption.TextAlign = ContentAlignment.TopLeft
                Else
                    Dim tw As Integer = Math.Max(it.TextSize.Width, TextRenderer.MeasureText(it.Text, Font).Width)
                    cap = New Rectangle(inner.X, inner.Y, tw, inner.Height)
                    inner = New Rectangle(inner.X + tw + it.TextToControlDistance, inner.Y, Math.Max(0, inner.Width - tw - it.TextToControlDistance), inner.Height)
                    caption.TextAlign = ContentAlignment.MiddleLeft
                End If
            ElseIf caption IsNot Nothing Then
                caption.Visible = False
            End If

            ' Single-line editors keep their own height: under a caption on top, else centred in the item.
            If TypeOf ctl Is DevExpress.XtraEditors.TextEdit Then
                Dim h As Integer
                If Not _editHeights.TryGetValue(ctl, h) Then
                    h = ctl.Height
                    _editHeights(ctl) = h
                End If
                If h < inner.Height Then
                    Dim top As Integer = If(hasCaption AndAlso it.TextLocation = DevExpress.Utils.Locations.Top, inner.Y, inner.Y + (inner.Height - h) \ 2)
                    inner = New Rectangle(inner.X, top, inner.Width, h)
                    If hasCaption AndAlso it.TextLocation <> DevExpress.Utils.Locations.Top Then cap = New Rectangle(cap.X, inner.Y, cap.Width, h)
                End If
            End If

            ctl.Bounds = inner
            ctl.Visible = True
            If hasCaption Then
                caption.Bounds = cap
                caption.Visible = True
            End If
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each fr As KeyValuePair(Of LayoutControlGroup, Rectangle) In _frames
                Dim box As Rectangle = fr.Value
                box.Width -= 1
                box.Height -= 1
                e.Graphics.DrawRectangle(SystemPens.ControlDark, box)
                If fr.Key.TextVisible AndAlso Not String.IsNullOrEmpty(fr.Key.Text) Then
                    Dim band As New Rectangle(box.X + 1, box.Y + 1, box.Width - 1, 20)
                    e.Graphics.FillRectangle(SystemBrushes.ControlLight, band)
                    TextRenderer.DrawText(e.Graphics, fr.Key.Text, Font, New Rectangle(band.X + 6, band.Y, band.Width - 6, band.Height), ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
                End If
            Next
        End Sub
    End Class

End Namespace
