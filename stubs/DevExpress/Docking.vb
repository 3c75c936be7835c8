' Stand-in for DevExpress XtraBars Docking2010 (outside code that can't be had): a WindowsUI view on Windows Forms panels.

Namespace DevExpress.XtraBars.Docking2010

    ''' <summary>Puts its View into the ContainerControl (the form), filling it.</summary>
    Public Class DocumentManager
        Inherits Component
        Implements ISupportInitialize

        Private _container As ContainerControl
        Private _view As Views.BaseView

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property ContainerControl As ContainerControl
            Get
                Return _container
            End Get
            Set(ByVal value As ContainerControl)
                _container = value
                Attach()
            End Set
        End Property

        Public Property View As Views.BaseView
            Get
                Return _view
            End Get
            Set(ByVal value As Views.BaseView)
                _view = value
                Attach()
            End Set
        End Property

        Public ReadOnly Property ViewCollection As New List(Of Views.BaseView)

        Public Property ShowThumbnailsInTaskBar As DevExpress.Utils.DefaultBoolean

        Private Sub Attach()
            If _container IsNot Nothing AndAlso _view IsNot Nothing Then _view.AttachTo(_container)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' Only PushButton exists in this stub. The DevExpress enum also has CheckButton.
    ''' </summary>
    Public Enum ButtonStyle
        PushButton
    End Enum

    Public Class WindowsUIButtonImageOptions
        Public Property Image As Image
    End Class

    ''' <summary>A button in a page's header.</summary>
    Public Class WindowsUIButton
        Implements DevExpress.XtraEditors.ButtonPanel.IBaseButton

        Friend ReadOnly Caption As String
        Friend ReadOnly ImageOptions As WindowsUIButtonImageOptions

        ''' <summary>
        ''' This stub keeps only the caption and the image. It drops checked, style, tool tip,
        ''' width, enabled, visible, left placement, tag and group index, all of which DevExpress
        ''' applies to the page header button.
        ''' </summary>
        Public Sub New(ByVal caption As String, ByVal checked As Boolean, ByVal imageOptions As WindowsUIButtonImageOptions,
                       ByVal style As ButtonStyle, ByVal toolTip As String, ByVal width As Integer, ByVal enabled As Boolean,
                       ByVal superTip As DevExpress.Utils.SuperToolTip, ByVal visible As Boolean, ByVal isLeft As Boolean,
                       ByVal useCaption As Boolean, ByVal tag As Object, ByVal groupIndex As Integer, ByVal isSeparator As Boolean)
            Me.Caption = caption
            Me.ImageOptions = imageOptions
        End Sub
    End Class

    ''' <summary>
    ''' In this stub the event args carry nothing, so a ButtonClick handler cannot tell which header
    ''' button was pressed. The DevExpress class exposes the pressed button.
    ''' </summary>
    Public Class ButtonEventArgs
        Inherits EventArgs
    End Class

End Namespace

Namespace DevExpress.XtraBars.Docking2010.Views

    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Public ReadOnly Property Documents As New List(Of BaseDocument)

        ''' <summary>Raised the first time a document's control is needed.</summary>
        Public Event QueryControl As EventHandler(Of QueryControlEventArgs)

        ''' <summary>The document's control, asked for through QueryControl the first time.</summary>
        Friend Function EnsureControl(ByVal document As BaseDocument) As Control
            If document.Control Is Nothing Then
                Dim e As New QueryControlEventArgs(document)
                RaiseEvent QueryControl(Me, e)
                document.Control = e.Control
            End If
            Return document.Control
        End Function

        Friend MustOverride Sub AttachTo(ByVal container As ContainerControl)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public MustInherit Class BaseDocument
        Inherits Component
        Implements ISupportInitialize

        Public Property Caption As String
        Public Property ControlName As String
        Public Property Tag As Object

        ''' <summary>The control shown for this document, once the view has asked for it.</summary>
        Public Property Control As Control
            Get
                Return _control
            End Get
            Friend Set(ByVal value As Control)
                _control = value
            End Set
        End Property
        Private _control As Control

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso _control IsNot Nothing Then
                _control.Dispose()
                _control = Nothing
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class QueryControlEventArgs
        Inherits EventArgs

        Public Sub New(ByVal document As BaseDocument)
            Me.Document = document
        End Sub

        Public ReadOnly Property Document As BaseDocument
        Public Property Control As Control
    End Class

End Namespace

Namespace DevExpress.XtraBars.Docking2010.Views.WindowsUI

    ''' <summary>What the view shows one at a time: a Page or a TileContainer.</summary>
    Public Interface IContentContainer
        Property Caption As String
        Property Parent As IContentContainer
    End Interface

    Public Class Document
        Inherits BaseDocument

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

    ''' <summary>Shows one document's control, with a header (caption, subtitle) and buttons.</summary>
    Public Class Page
        Inherits Component
        Implements IContentContainer, ISupportInitialize

        Friend View As WindowsUIView
        Private _subtitle As String

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Caption As String Implements IContentContainer.Caption
        Public Property Parent As IContentContainer Implements IContentContainer.Parent
        Public Property Document As Document
        Public Property Name As String
        Public ReadOnly Property Buttons As New List(Of DevExpress.XtraEditors.ButtonPanel.IBaseButton)

        Public Property Subtitle As String
            Get
                Return _subtitle
            End Get
            Set(ByVal value As String)
                _subtitle = value
                If View IsNot Nothing Then View.RefreshHeader(Me)
            End Set
        End Property

        Public Event ButtonClick As EventHandler(Of ButtonEventArgs)

        Friend Sub RaiseButtonClick()
            RaiseEvent ButtonClick(Me, New ButtonEventArgs())
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Shows its Items as clickable tiles.</summary>
    Public Class TileContainer
        Inherits Component
        Implements IContentContainer, ISupportInitialize

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Caption As String Implements IContentContainer.Caption
        Public Property Parent As IContentContainer Implements IContentContainer.Parent
        Public Property Name As String
        Public ReadOnly Property Items As New List(Of BaseTile)

        Public Sub SetID(ByVal tile As BaseTile, ByVal id As Integer)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public MustInherit Class BaseTile
        Inherits Component
        Implements ISupportInitialize

        Public ReadOnly Property Elements As New List(Of DevExpress.XtraEditors.TileItemElement)
        Public Property Document As Document
        Public Property Name As String

        Public Event Click As EventHandler(Of TileClickEventArgs)

        Friend Sub RaiseClick()
            RaiseEvent Click(Me, New TileClickEventArgs())
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Tile
        Inherits BaseTile

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

    ''' <summary>
    ''' Here the event args carry no tile, so a Click handler gets the tile only as sender. The
    ''' DevExpress class has a Tile property.
    ''' </summary>
    Public Class TileClickEventArgs
        Inherits EventArgs
    End Class

    Public Class NavigationEventArgs
        Inherits EventArgs

        Public Sub New(ByVal document As BaseDocument)
            Me.Document = document
        End Sub

        Public ReadOnly Property Document As BaseDocument
    End Class

    Public Class DocumentSelectorProperties
        Public Property AllowHtmlDraw As DevExpress.Utils.DefaultBoolean
    End Class

    Public Class PageGroupProperties
        Public Property AllowHtmlDrawHeaders As Boolean
    End Class

    Public Class TileProperties
        Public Property AllowHtmlDraw As Boolean
    End Class

    ''' <summary>
    ''' Fills its form with a header (Back button to the container's Parent, caption, the page's subtitle
    ''' and buttons) over the content of one container at a time. The first container shows when the
    ''' form loads.
    ''' </summary>
    Public Class WindowsUIView
        Inherits BaseView

        Private ReadOnly _host As New Panel With {.Name = "WindowsUIView", .Dock = DockStyle.Fill, .BackColor = Color.White}
        Private ReadOnly _header As New Panel With {.Name = "Header", .Dock = DockStyle.Top, .Height = 72}
        Private ReadOnly _back As New Button With {.Name = "BackButton", .Text = ChrW(&H2190), .Dock = DockStyle.Left, .Width = 56,
            .FlatStyle = FlatStyle.Flat, .Visible = False}
        Private ReadOnly _caption As New Label With {.Name = "CaptionLabel", .AutoSize = True, .Location = New Point(64, 6)}
        Private ReadOnly _subtitle As New Label With {.Name = "SubtitleLabel", .AutoSize = True, .Location = New Point(68, 46)}
        Private ReadOnly _buttons As New FlowLayoutPanel With {.Name = "PageButtons", .Dock = DockStyle.Right, .AutoSize = True,
            .WrapContents = False, .FlowDirection = FlowDirection.RightToLeft}
        Private ReadOnly _content As New Panel With {.Name = "Content", .Dock = DockStyle.Fill}
        Private _current As IContentContainer

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
            _back.FlatAppearance.BorderSize = 0
            _back.Font = New Font(_back.Font.FontFamily, 18.0F)
            _header.Controls.Add(_caption)
            _header.Controls.Add(_subtitle)
            _header.Controls.Add(_buttons)
            _header.Controls.Add(_back)
            _host.Controls.Add(_content)
            _host.Controls.Add(_header)
            AddHandler _back.Click, Sub()
                                        If _current IsNot Nothing AndAlso _current.Parent IsNot Nothing Then ActivateContainer(_current.Parent)
                                    End Sub
        End Sub

        Public ReadOnly Property ContentContainers As New List(Of IContentContainer)
        Public ReadOnly Property Tiles As New List(Of BaseTile)
        ''' <summary>
        ''' These settings are only stored in this stub, as are the three property objects below and
        ''' ShowThumbnailsInTaskBar on the manager; nothing reads them. DevExpress applies them to
        ''' how the view draws, moves and starts.
        ''' </summary>
        Public Property AllowCaptionDragMove As DevExpress.Utils.DefaultBoolean
        Public Property UseSplashScreen As DevExpress.Utils.DefaultBoolean
        Public ReadOnly Property DocumentSelectorProperties As New DocumentSelectorProperties
        Public ReadOnly Property PageGroupProperties As New PageGroupProperties
        Public ReadOnly Property TileProperties As New TileProperties

        ''' <summary>Raised each time a page is shown.</summary>
        Public Event NavigatedTo As EventHandler(Of NavigationEventArgs)

        Friend Overrides Sub AttachTo(ByVal container As ContainerControl)
            container.Controls.Add(_host)
            ' This cast means only a Form can host the view in this stub: any other
            ' ContainerControl throws InvalidCastException. DevExpress also accepts a UserControl
            ' as the container.
            AddHandler CType(container, Form).Load, AddressOf FormLoad
        End Sub

        Private Sub FormLoad(ByVal sender As Object, ByVal e As EventArgs)
            If _current Is Nothing AndAlso ContentContainers.Count > 0 Then ActivateContainer(ContentContainers(0))
        End Sub

        Public Sub ActivateDocument(ByVal document As BaseDocument)
            Dim page As Page = PageOf(document)
            If page IsNot Nothing Then ActivateContainer(page)
        End Sub

        Private Function PageOf(ByVal document As BaseDocument) As Page
            For Each c In ContentContainers
                Dim p As Page = TryCast(c, Page)
                If p IsNot Nothing AndAlso p.Document Is document Then Return p
            Next
            Return Nothing
        End Function

        Public Sub ActivateContainer(ByVal container As IContentContainer)
            _current = container
            ' The old content is taken off, not disposed: a document keeps its control between visits.
            For Each c As Control In _content.Controls.Cast(Of Control)().ToList()
                _content.Controls.Remove(c)
                If TypeOf c Is TilePanel Then c.Dispose()
            Next
            Dim page As Page = TryCast(container, Page)
            RefreshHeader(container)
            If page IsNot Nothing Then
                page.View = Me
                Dim ctl As Control = EnsureControl(page.Document)
                ctl.Dock = DockStyle.Fill
                _content.Controls.Add(ctl)
                RaiseEvent NavigatedTo(Me, New NavigationEventArgs(page.Document))
            ElseIf TypeOf container Is TileContainer Then
                _content.Controls.Add(New TilePanel(Me, CType(container, TileContainer)))
            End If
        End Sub

        ''' <summary>Shows the container's caption, subtitle and buttons when it is the one shown.</summary>
        Friend Sub RefreshHeader(ByVal container As IContentContainer)
            If container IsNot _current Then Return
            Dim page As Page = TryCast(container, Page)
            _caption.Font = New Font(_host.Font.FontFamily, 20.0F)
            _caption.Text = container.Caption
            _subtitle.Text = If(page IsNot Nothing, page.Subtitle, Nothing)
            _back.Visible = container.Parent IsNot Nothing
            _caption.Left = If(_back.Visible, _back.Width + 8, 8)
            _subtitle.Left = _caption.Left + 4
            For Each c As Control In _buttons.Controls.Cast(Of Control)().ToList()
                c.Dispose()
            Next
            If page Is Nothing Then Return
            For Each b As DevExpress.XtraBars.Docking2010.WindowsUIButton In page.Buttons
                Dim btn As New Button With {.Name = "PageButton", .FlatStyle = FlatStyle.Flat, .AutoSize = True,
                    .MinimumSize = New Size(56, 56), .Text = b.Caption, .Image = b.ImageOptions.Image,
                    .TextImageRelation = TextImageRelation.ImageAboveText}
                btn.FlatAppearance.BorderSize = 0
                AddHandler btn.Click, Sub() page.RaiseButtonClick()
                _buttons.Controls.Add(btn)
            Next
        End Sub

        ''' <summary>A tile was clicked: its Click, then its document's page unless that page is already shown.</summary>
        Friend Sub TileClicked(ByVal tile As BaseTile)
            tile.RaiseClick()
            If tile.Document IsNot Nothing Then
                Dim page As Page = PageOf(tile.Document)
                If page IsNot Nothing AndAlso page IsNot _current Then ActivateContainer(page)
            End If
        End Sub
    End Class

    ''' <summary>A TileContainer's tiles, one button each.</summary>
    Friend Class TilePanel
        Inherits FlowLayoutPanel

        Public Sub New(ByVal view As WindowsUIView, ByVal container As TileContainer)
            Name = "Tiles"
            Dock = DockStyle.Fill
            AutoScroll = True
            Padding = New Padding(48, 24, 24, 24)
            For Each t In container.Items
                Dim tile As BaseTile = t
                ' In this stub every tile becomes a button of the same fixed 248 by 120 size.
                ' DevExpress sizes a tile according to its own item size setting.
                Dim btn As Button = DevExpress.XtraEditors.TileButtons.Make(tile.Elements, New Size(248, 120))
                ' A tile without text stands for its document: it shows the document's caption.
                If btn.Text = "" AndAlso tile.Document IsNot Nothing Then btn.Text = tile.Document.Caption
                btn.Name = tile.Name
                btn.Tag = tile
                AddHandler btn.Click, Sub() view.TileClicked(tile)
                Controls.Add(btn)
            Next
        End Sub
    End Class

End Namespace
