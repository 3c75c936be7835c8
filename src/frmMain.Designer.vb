<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim WindowsUIButtonImageOptions1 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Dim TileItemElement1 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement2 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement3 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement4 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement5 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement6 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Me.DocumentManager1 = New DevExpress.XtraBars.Docking2010.DocumentManager(Me.components)
        Me.View = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.WindowsUIView(Me.components)
        Me.HomePage = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Page(Me.components)
        Me.HomeDocument = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Document(Me.components)
        Me.ReadingsPage = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Page(Me.components)
        Me.ReadingsDocument = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Document(Me.components)
        Me.MainTileContainer = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.TileContainer(Me.components)
        Me.OpenFileTile = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Tile(Me.components)
        Me.ClearReadingsTile = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Tile(Me.components)
        Me.ExportTile = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Tile(Me.components)
        Me.ReadingsTile = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Tile(Me.components)
        CType(Me.DocumentManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomePage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReadingsPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReadingsDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainTileContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OpenFileTile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClearReadingsTile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExportTile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReadingsTile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DocumentManager1
        '
        Me.DocumentManager1.ContainerControl = Me
        Me.DocumentManager1.ShowThumbnailsInTaskBar = DevExpress.Utils.DefaultBoolean.[False]
        Me.DocumentManager1.View = Me.View
        Me.DocumentManager1.ViewCollection.AddRange(New DevExpress.XtraBars.Docking2010.Views.BaseView() {Me.View})
        '
        'View
        '
        Me.View.AllowCaptionDragMove = DevExpress.Utils.DefaultBoolean.[True]
        Me.View.ContentContainers.AddRange(New DevExpress.XtraBars.Docking2010.Views.WindowsUI.IContentContainer() {Me.HomePage, Me.ReadingsPage, Me.MainTileContainer})
        Me.View.Documents.AddRange(New DevExpress.XtraBars.Docking2010.Views.BaseDocument() {Me.HomeDocument, Me.ReadingsDocument})
        Me.View.DocumentSelectorProperties.AllowHtmlDraw = DevExpress.Utils.DefaultBoolean.[True]
        Me.View.PageGroupProperties.AllowHtmlDrawHeaders = True
        Me.View.TileProperties.AllowHtmlDraw = True
        Me.View.Tiles.AddRange(New DevExpress.XtraBars.Docking2010.Views.WindowsUI.BaseTile() {Me.ReadingsTile, Me.OpenFileTile, Me.ClearReadingsTile, Me.ExportTile})
        Me.View.UseSplashScreen = DevExpress.Utils.DefaultBoolean.[False]
        '
        'HomePage
        '
        WindowsUIButtonImageOptions1.Image = ImageResources.ExitImage
        Me.HomePage.Buttons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraBars.Docking2010.WindowsUIButton(ResourceStrings.GetString(1331776397), False, WindowsUIButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, CType(Nothing, DevExpress.Utils.SuperToolTip), True, False, True, Nothing, -1, False)})
        Me.HomePage.Caption = ResourceStrings.GetString(1331776440)
        Me.HomePage.Document = Me.HomeDocument
        Me.HomePage.Name = ResourceStrings.GetString(1331776431)
        '
        'HomeDocument
        '
        Me.HomeDocument.Caption = ResourceStrings.GetString(1331776473)
        Me.HomeDocument.ControlName = "lettura"
        Me.HomeDocument.Tag = "lettura"
        '
        'ReadingsPage
        '
        Me.ReadingsPage.Caption = ResourceStrings.GetString(1331776457)
        Me.ReadingsPage.Document = Me.ReadingsDocument
        Me.ReadingsPage.Name = ResourceStrings.GetString(1331776507)
        Me.ReadingsPage.Parent = Me.HomePage
        '
        'ReadingsDocument
        '
        Me.ReadingsDocument.Caption = ResourceStrings.GetString(1331776457)
        Me.ReadingsDocument.ControlName = "elenco"
        Me.ReadingsDocument.Tag = "elenco"
        '
        'MainTileContainer
        '
        Me.MainTileContainer.Caption = ResourceStrings.GetString(1331776490)
        Me.MainTileContainer.Items.AddRange(New DevExpress.XtraBars.Docking2010.Views.WindowsUI.BaseTile() {Me.ReadingsTile, Me.OpenFileTile, Me.ClearReadingsTile, Me.ExportTile})
        Me.MainTileContainer.Name = ResourceStrings.GetString(1331775518)
        Me.MainTileContainer.Parent = Me.HomePage
        '
        'OpenFileTile
        '
        TileItemElement1.Text = ResourceStrings.GetString(1331775536)
        TileItemElement2.ImageOptions.Image = ImageResources.OpenFileImage
        TileItemElement2.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleRight
        TileItemElement2.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileItemElement2.Text = ""
        Me.OpenFileTile.Elements.Add(TileItemElement1)
        Me.OpenFileTile.Elements.Add(TileItemElement2)
        Me.OpenFileTile.Name = ResourceStrings.GetString(1331775534)
        '
        'ClearReadingsTile
        '
        TileItemElement3.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleRight
        TileItemElement3.Text = ResourceStrings.GetString(1331775557)
        TileItemElement4.ImageOptions.Image = ImageResources.ClearImage
        TileItemElement4.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleRight
        TileItemElement4.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileItemElement4.Text = ""
        Me.ClearReadingsTile.Elements.Add(TileItemElement3)
        Me.ClearReadingsTile.Elements.Add(TileItemElement4)
        Me.MainTileContainer.SetID(Me.ClearReadingsTile, 1)
        Me.ClearReadingsTile.Name = ResourceStrings.GetString(1331775615)
        '
        'ExportTile
        '
        TileItemElement5.Text = ResourceStrings.GetString(1331775639)
        TileItemElement6.ImageOptions.Image = ImageResources.ExportImage
        TileItemElement6.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleRight
        TileItemElement6.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileItemElement6.Text = ""
        Me.ExportTile.Elements.Add(TileItemElement5)
        Me.ExportTile.Elements.Add(TileItemElement6)
        Me.MainTileContainer.SetID(Me.ExportTile, 2)
        Me.ExportTile.Name = ResourceStrings.GetString(1331775666)
        '
        'ReadingsTile
        '
        Me.ReadingsTile.Document = Me.ReadingsDocument
        Me.ReadingsTile.Name = ResourceStrings.GetString(1331775652)
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(1011, 610)
        Me.IconOptions.Image = ImageResources.AppIcon
        Me.Name = ResourceStrings.GetString(1331775707)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceStrings.GetString(1331775685)
        CType(Me.DocumentManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomePage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeDocument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReadingsPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReadingsDocument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainTileContainer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpenFileTile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClearReadingsTile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExportTile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReadingsTile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DocumentManager1 As DevExpress.XtraBars.Docking2010.DocumentManager
    Friend WithEvents View As DevExpress.XtraBars.Docking2010.Views.WindowsUI.WindowsUIView
    Friend WithEvents HomePage As DevExpress.XtraBars.Docking2010.Views.WindowsUI.Page
    Friend WithEvents HomeDocument As DevExpress.XtraBars.Docking2010.Views.WindowsUI.Document
    Friend WithEvents ReadingsDocument As DevExpress.XtraBars.Docking2010.Views.WindowsUI.Document
    Friend WithEvents ReadingsTile As DevExpress.XtraBars.Docking2010.Views.WindowsUI.Tile
    Friend WithEvents ReadingsPage As DevExpress.XtraBars.Docking2010.Views.WindowsUI.Page
    Friend WithEvents MainTileContainer As DevExpress.XtraBars.Docking2010.Views.WindowsUI.TileContainer
    Friend WithEvents OpenFileTile As DevExpress.XtraBars.Docking2010.Views.WindowsUI.Tile
    Friend WithEvents ClearReadingsTile As DevExpress.XtraBars.Docking2010.Views.WindowsUI.Tile
    Friend WithEvents ExportTile As DevExpress.XtraBars.Docking2010.Views.WindowsUI.Tile
End Class
