Partial Class frmLetture
    Inherits MainForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesta da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer = Nothing

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLetture))
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.SearchButton = New DevExpress.XtraEditors.SimpleButton()
        Me.FilterButton = New DevExpress.XtraEditors.SimpleButton()
        Me.DeleteButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me.Keypad = New NumericKeypad()
        Me.CloseButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ReadingsGrid = New DevExpress.XtraGrid.GridControl()
        Me.ReadingList = New DevExpress.Xpo.XPCollection(Me.components)
        Me.DataSession = New DevExpress.Xpo.Session(Me.components)
        Me.ReadingsView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ArticleColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ArticleRepositoryEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.ArticleList = New DevExpress.Xpo.XPCollection(Me.components)
        Me.DetailColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LotColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CodeColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ExtraColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SaveButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ArticleLookup = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.LookupView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.NameColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DisplayColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.QuantityColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SearchEdit = New DevExpress.XtraEditors.TextEdit()
        Me.QuantityEdit = New DevExpress.XtraEditors.TextEdit()
        Me.RootGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.SearchItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ArticleItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.QuantityItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SaveButtonItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ReadingsGridItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CloseButtonItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SpacerItem = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.KeypadItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TopSplitter = New DevExpress.XtraLayout.SplitterItem()
        Me.CancelButtonItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BottomSplitter = New DevExpress.XtraLayout.SplitterItem()
        Me.DeleteButtonItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FilterButtonItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SearchButtonItem = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.ReadingsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReadingList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSession, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReadingsView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArticleRepositoryEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArticleList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArticleLookup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookupView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QuantityEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RootGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArticleItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QuantityItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaveButtonItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReadingsGridItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CloseButtonItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpacerItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeypadItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CancelButtonItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeleteButtonItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FilterButtonItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchButtonItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.SearchButton)
        Me.MainLayout.Controls.Add(Me.FilterButton)
        Me.MainLayout.Controls.Add(Me.DeleteButton)
        Me.MainLayout.Controls.Add(Me.CancelButton)
        Me.MainLayout.Controls.Add(Me.Keypad)
        Me.MainLayout.Controls.Add(Me.CloseButton)
        Me.MainLayout.Controls.Add(Me.ReadingsGrid)
        Me.MainLayout.Controls.Add(Me.SaveButton)
        Me.MainLayout.Controls.Add(Me.ArticleLookup)
        Me.MainLayout.Controls.Add(Me.SearchEdit)
        Me.MainLayout.Controls.Add(Me.QuantityEdit)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "LayoutControl1"
        Me.MainLayout.OptionsView.HighlightFocusedItem = True
        Me.MainLayout.Root = Me.RootGroup
        Me.MainLayout.Size = New System.Drawing.Size(632, 845)
        Me.MainLayout.TabIndex = 1
        Me.MainLayout.Text = "LayoutControl1"
        '
        'SearchButton
        '
        Me.SearchButton.ImageOptions.Image = Global.ImageResources.load1
        Me.SearchButton.Location = New System.Drawing.Point(12, 84)
        Me.SearchButton.Name = "btnRicarica"
        Me.SearchButton.Size = New System.Drawing.Size(149, 36)
        Me.SearchButton.StyleController = Me.MainLayout
        Me.SearchButton.TabIndex = 16
        Me.SearchButton.TabStop = False
        Me.SearchButton.Text = "Ricarica"
        '
        'FilterButton
        '
        Me.FilterButton.ImageOptions.Image = Global.ImageResources.letture
        Me.FilterButton.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.FilterButton.Location = New System.Drawing.Point(165, 797)
        Me.FilterButton.Name = "btnNrArticolo"
        Me.FilterButton.Size = New System.Drawing.Size(50, 36)
        Me.FilterButton.StyleController = Me.MainLayout
        Me.FilterButton.TabIndex = 15
        '
        'DeleteButton
        '
        Me.DeleteButton.ImageOptions.Image = Global.ImageResources.save
        Me.DeleteButton.Location = New System.Drawing.Point(12, 797)
        Me.DeleteButton.Name = "btnSalvaFile"
        Me.DeleteButton.Size = New System.Drawing.Size(149, 36)
        Me.DeleteButton.StyleController = Me.MainLayout
        Me.DeleteButton.TabIndex = 14
        Me.DeleteButton.Text = "Salva"
        '
        'CancelButton
        '
        Me.CancelButton.ImageOptions.Image = Global.ImageResources.document
        Me.CancelButton.Location = New System.Drawing.Point(165, 84)
        Me.CancelButton.Name = "btnCaricaFile"
        Me.CancelButton.Size = New System.Drawing.Size(129, 38)
        Me.CancelButton.StyleController = Me.MainLayout
        Me.CancelButton.TabIndex = 13
        Me.CancelButton.TabStop = False
        Me.CancelButton.Text = "Carica da file"
        '
        'Keypad
        '
        Me.Keypad.CausesValidation = False
        Me.Keypad.SetCapsMode(False)
        Me.Keypad.Location = New System.Drawing.Point(12, 136)
        Me.Keypad.Name = "SimpleButton4"
        Me.Keypad.Size = New System.Drawing.Size(608, 466)
        Me.Keypad.TabIndex = 12
        Me.Keypad.TabStop = False
        '
        'CloseButton
        '
        Me.CloseButton.CausesValidation = False
        Me.CloseButton.ImageOptions.Image = Global.ImageResources.arrows
        Me.CloseButton.Location = New System.Drawing.Point(352, 797)
        Me.CloseButton.Name = "grd"
        Me.CloseButton.Size = New System.Drawing.Size(268, 36)
        Me.CloseButton.StyleController = Me.MainLayout
        Me.CloseButton.TabIndex = 9
        Me.CloseButton.Text = "Modifiche apportate"
        '
        'ReadingsGrid
        '
        Me.ReadingsGrid.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReadingsGrid.DataSource = Me.ReadingList
        Me.ReadingsGrid.Location = New System.Drawing.Point(12, 616)
        Me.ReadingsGrid.MainView = Me.ReadingsView
        Me.ReadingsGrid.Name = "XPCollection1"
        Me.ReadingsGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ArticleRepositoryEdit})
        Me.ReadingsGrid.Size = New System.Drawing.Size(608, 177)
        Me.ReadingsGrid.TabIndex = 8
        Me.ReadingsGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ReadingsView})
        '
        'ReadingList
        '
        Me.ReadingList.ObjectType = GetType(synoTro.dbInventario.lettura)
        Me.ReadingList.Session = Me.DataSession
        '
        'ReadingsView
        '
        Me.ReadingsView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ArticleColumn, Me.DetailColumn, Me.LotColumn, Me.CodeColumn, Me.ExtraColumn})
        Me.ReadingsView.GridControl = Me.ReadingsGrid
        Me.ReadingsView.Name = "XPView1"
        Me.ReadingsView.OptionsBehavior.Editable = False
        Me.ReadingsView.OptionsBehavior.[ReadOnly] = True
        Me.ReadingsView.OptionsDetail.EnableMasterViewMode = False
        Me.ReadingsView.OptionsView.ShowGroupPanel = False
        Me.ReadingsView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.CodeColumn, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'ArticleColumn
        '
        Me.ArticleColumn.Caption = "Articolo:"
        Me.ArticleColumn.ColumnEdit = Me.ArticleRepositoryEdit
        Me.ArticleColumn.FieldName = "idArticolo"
        Me.ArticleColumn.Name = "GridColumn2"
        Me.ArticleColumn.Visible = True
        Me.ArticleColumn.VisibleIndex = 0
        Me.ArticleColumn.Width = 312
        '
        'ArticleRepositoryEdit
        '
        Me.ArticleRepositoryEdit.AutoHeight = False
        Me.ArticleRepositoryEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ArticleRepositoryEdit.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("gid", "gid", 57, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("descrizione", "descrizione", 63, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("qta", "qta", 37, DevExpress.Utils.FormatType.Numeric, "", True, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("dataCreazione", "dataCreazione", 86, DevExpress.Utils.FormatType.Numeric, "", True, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.ArticleRepositoryEdit.DataSource = Me.ArticleList
        Me.ArticleRepositoryEdit.DisplayMember = "descrizione"
        Me.ArticleRepositoryEdit.Name = "RepositoryItemLookUpEdit1"
        Me.ArticleRepositoryEdit.ValueMember = "gid"
        '
        'ArticleList
        '
        Me.ArticleList.LoadingEnabled = False
        Me.ArticleList.ObjectType = GetType(synoTro.dbInventario.articolo)
        Me.ArticleList.Session = Me.DataSession
        '
        'DetailColumn
        '
        Me.DetailColumn.Caption = "Quantità:"
        Me.DetailColumn.FieldName = "qta"
        Me.DetailColumn.Name = "GridColumn8"
        Me.DetailColumn.Visible = True
        Me.DetailColumn.VisibleIndex = 2
        '
        'LotColumn
        '
        Me.LotColumn.Caption = "Da inventario:"
        Me.LotColumn.FieldName = "dataCreazione"
        Me.LotColumn.Name = "GridColumn9"
        Me.LotColumn.Visible = True
        Me.LotColumn.VisibleIndex = 3
        Me.LotColumn.Width = 138
        '
        'CodeColumn
        '
        Me.CodeColumn.Caption = "Ultima modifica"
        Me.CodeColumn.FieldName = "dataUltimaModifica"
        Me.CodeColumn.Name = "GridColumn10"
        Me.CodeColumn.Visible = True
        Me.CodeColumn.VisibleIndex = 1
        Me.CodeColumn.Width = 140
        '
        'ExtraColumn
        '
        Me.ExtraColumn.Caption = "gid"
        Me.ExtraColumn.FieldName = "ilIDRighaUsata"
        Me.ExtraColumn.Name = "GridColumn6"
        '
        'SaveButton
        '
        Me.SaveButton.ImageOptions.Image = Global.ImageResources.arrow_left_small
        Me.SaveButton.Location = New System.Drawing.Point(298, 84)
        Me.SaveButton.Name = "SimpleButton1"
        Me.SaveButton.Size = New System.Drawing.Size(322, 38)
        Me.SaveButton.StyleController = Me.MainLayout
        Me.SaveButton.TabIndex = 7
        Me.SaveButton.Text = "Cerca nell'elenco articoli"
        '
        'ArticleLookup
        '
        Me.ArticleLookup.Location = New System.Drawing.Point(95, 36)
        Me.ArticleLookup.Name = "GridLookUpEdit1"
        Me.ArticleLookup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ArticleLookup.Properties.DataSource = Me.ArticleList
        Me.ArticleLookup.Properties.DisplayMember = "descrizione"
        Me.ArticleLookup.Properties.PopupView = Me.LookupView
        Me.ArticleLookup.Properties.ValueMember = "gid"
        Me.ArticleLookup.Size = New System.Drawing.Size(525, 20)
        Me.ArticleLookup.StyleController = Me.MainLayout
        Me.ArticleLookup.TabIndex = 5
        Me.ArticleLookup.TabStop = False
        '
        'LookupView
        '
        Me.LookupView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.NameColumn, Me.DisplayColumn, Me.QuantityColumn})
        Me.LookupView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.LookupView.Name = "GridView2"
        Me.LookupView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.LookupView.OptionsView.ShowGroupPanel = False
        '
        'NameColumn
        '
        Me.NameColumn.FieldName = "gid"
        Me.NameColumn.Name = "GridColumn11"
        Me.NameColumn.Visible = True
        Me.NameColumn.VisibleIndex = 0
        '
        'DisplayColumn
        '
        Me.DisplayColumn.FieldName = "descrizione"
        Me.DisplayColumn.Name = "GridColumn12"
        Me.DisplayColumn.Visible = True
        Me.DisplayColumn.VisibleIndex = 1
        '
        'QuantityColumn
        '
        Me.QuantityColumn.DisplayFormat.FormatString = "n0"
        Me.QuantityColumn.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.QuantityColumn.FieldName = "qta"
        Me.QuantityColumn.Name = "GridColumn13"
        Me.QuantityColumn.Visible = True
        Me.QuantityColumn.VisibleIndex = 2
        '
        'SearchEdit
        '
        Me.SearchEdit.EnterMoveNextControl = True
        Me.SearchEdit.Location = New System.Drawing.Point(95, 12)
        Me.SearchEdit.Name = "TextEdit2"
        Me.SearchEdit.Size = New System.Drawing.Size(525, 20)
        Me.SearchEdit.StyleController = Me.MainLayout
        Me.SearchEdit.TabIndex = 4
        '
        'QuantityEdit
        '
        Me.QuantityEdit.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.QuantityEdit.Location = New System.Drawing.Point(95, 60)
        Me.QuantityEdit.Name = "TextEdit1"
        Me.QuantityEdit.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.QuantityEdit.Properties.HideSelection = False
        Me.QuantityEdit.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.QuantityEdit.Size = New System.Drawing.Size(525, 20)
        Me.QuantityEdit.StyleController = Me.MainLayout
        Me.QuantityEdit.TabIndex = 6
        '
        'RootGroup
        '
        Me.RootGroup.CustomizationFormText = "Root"
        Me.RootGroup.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.RootGroup.GroupBordersVisible = False
        Me.RootGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.SearchItem, Me.ArticleItem, Me.QuantityItem, Me.SaveButtonItem, Me.ReadingsGridItem, Me.CloseButtonItem, Me.SpacerItem, Me.KeypadItem, Me.TopSplitter, Me.CancelButtonItem, Me.BottomSplitter, Me.DeleteButtonItem, Me.FilterButtonItem, Me.SearchButtonItem})
        Me.RootGroup.Name = "Root"
        Me.RootGroup.Size = New System.Drawing.Size(632, 845)
        Me.RootGroup.TextVisible = False
        '
        'SearchItem
        '
        Me.SearchItem.Control = Me.SearchEdit
        Me.SearchItem.CustomizationFormText = "Barcode"
        Me.SearchItem.Location = New System.Drawing.Point(0, 0)
        Me.SearchItem.Name = "LayoutControlItem2"
        Me.SearchItem.Size = New System.Drawing.Size(612, 24)
        Me.SearchItem.Text = "Barcode"
        Me.SearchItem.TextSize = New System.Drawing.Size(71, 13)
        '
        'ArticleItem
        '
        Me.ArticleItem.Control = Me.ArticleLookup
        Me.ArticleItem.CustomizationFormText = "Articolo:"
        Me.ArticleItem.Location = New System.Drawing.Point(0, 24)
        Me.ArticleItem.Name = "LayoutControlItem3"
        Me.ArticleItem.Size = New System.Drawing.Size(612, 24)
        Me.ArticleItem.Text = "Articolo:"
        Me.ArticleItem.TextSize = New System.Drawing.Size(71, 13)
        '
        'QuantityItem
        '
        Me.QuantityItem.Control = Me.QuantityEdit
        Me.QuantityItem.CustomizationFormText = "Quantità:"
        Me.QuantityItem.Location = New System.Drawing.Point(0, 48)
        Me.QuantityItem.Name = "LayoutControlItem4"
        Me.QuantityItem.Size = New System.Drawing.Size(612, 24)
        Me.QuantityItem.Text = "Quantità:"
        Me.QuantityItem.TextSize = New System.Drawing.Size(71, 13)
        '
        'SaveButtonItem
        '
        Me.SaveButtonItem.Control = Me.SaveButton
        Me.SaveButtonItem.CustomizationFormText = "LayoutControlItem21"
        Me.SaveButtonItem.Location = New System.Drawing.Point(286, 72)
        Me.SaveButtonItem.MaxSize = New System.Drawing.Size(0, 200)
        Me.SaveButtonItem.MinSize = New System.Drawing.Size(135, 42)
        Me.SaveButtonItem.Name = "LayoutControlItem1"
        Me.SaveButtonItem.Size = New System.Drawing.Size(326, 42)
        Me.SaveButtonItem.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.SaveButtonItem.TextSize = New System.Drawing.Size(0, 0)
        Me.SaveButtonItem.TextVisible = False
        '
        'ReadingsGridItem
        '
        Me.ReadingsGridItem.Control = Me.ReadingsGrid
        Me.ReadingsGridItem.CustomizationFormText = "LayoutControlItem15"
        Me.ReadingsGridItem.Location = New System.Drawing.Point(0, 604)
        Me.ReadingsGridItem.Name = "LayoutControlItem15"
        Me.ReadingsGridItem.Size = New System.Drawing.Size(612, 181)
        Me.ReadingsGridItem.TextSize = New System.Drawing.Size(0, 0)
        Me.ReadingsGridItem.TextVisible = False
        '
        'CloseButtonItem
        '
        Me.CloseButtonItem.Control = Me.CloseButton
        Me.CloseButtonItem.CustomizationFormText = "LayoutControlItem16"
        Me.CloseButtonItem.Location = New System.Drawing.Point(340, 785)
        Me.CloseButtonItem.Name = "LayoutControlItem16"
        Me.CloseButtonItem.Size = New System.Drawing.Size(272, 40)
        Me.CloseButtonItem.TextSize = New System.Drawing.Size(0, 0)
        Me.CloseButtonItem.TextVisible = False
        '
        'SpacerItem
        '
        Me.SpacerItem.AllowHotTrack = False
        Me.SpacerItem.CustomizationFormText = "EmptySpaceItem1"
        Me.SpacerItem.Location = New System.Drawing.Point(207, 785)
        Me.SpacerItem.Name = "EmptySpaceItem1"
        Me.SpacerItem.Size = New System.Drawing.Size(133, 40)
        Me.SpacerItem.TextSize = New System.Drawing.Size(0, 0)
        '
        'KeypadItem
        '
        Me.KeypadItem.Control = Me.Keypad
        Me.KeypadItem.CustomizationFormText = "btnSave"
        Me.KeypadItem.Location = New System.Drawing.Point(0, 124)
        Me.KeypadItem.Name = "btnSave"
        Me.KeypadItem.Size = New System.Drawing.Size(612, 470)
        Me.KeypadItem.TextSize = New System.Drawing.Size(0, 0)
        Me.KeypadItem.TextVisible = False
        '
        'TopSplitter
        '
        Me.TopSplitter.AllowHotTrack = True
        Me.TopSplitter.CustomizationFormText = "SplitterItem1"
        Me.TopSplitter.Location = New System.Drawing.Point(0, 594)
        Me.TopSplitter.Name = "SplitterItem1"
        Me.TopSplitter.Size = New System.Drawing.Size(612, 10)
        '
        'CancelButtonItem
        '
        Me.CancelButtonItem.Control = Me.CancelButton
        Me.CancelButtonItem.CustomizationFormText = "btnNuovo"
        Me.CancelButtonItem.Location = New System.Drawing.Point(153, 72)
        Me.CancelButtonItem.MinSize = New System.Drawing.Size(83, 26)
        Me.CancelButtonItem.Name = "btnNuovo"
        Me.CancelButtonItem.Size = New System.Drawing.Size(133, 42)
        Me.CancelButtonItem.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.CancelButtonItem.TextSize = New System.Drawing.Size(0, 0)
        Me.CancelButtonItem.TextVisible = False
        Me.CancelButtonItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'BottomSplitter
        '
        Me.BottomSplitter.AllowHotTrack = True
        Me.BottomSplitter.CustomizationFormText = "SplitterItem2"
        Me.BottomSplitter.Location = New System.Drawing.Point(0, 114)
        Me.BottomSplitter.Name = "SplitterItem2"
        Me.BottomSplitter.Size = New System.Drawing.Size(612, 10)
        '
        'DeleteButtonItem
        '
        Me.DeleteButtonItem.Control = Me.DeleteButton
        Me.DeleteButtonItem.CustomizationFormText = "LayoutControlItem21"
        Me.DeleteButtonItem.Location = New System.Drawing.Point(0, 785)
        Me.DeleteButtonItem.Name = "LayoutControlItem21"
        Me.DeleteButtonItem.Size = New System.Drawing.Size(153, 40)
        Me.DeleteButtonItem.TextSize = New System.Drawing.Size(0, 0)
        Me.DeleteButtonItem.TextVisible = False
        '
        'FilterButtonItem
        '
        Me.FilterButtonItem.Control = Me.FilterButton
        Me.FilterButtonItem.CustomizationFormText = "LayoutControlItem18"
        Me.FilterButtonItem.Location = New System.Drawing.Point(153, 785)
        Me.FilterButtonItem.Name = "LayoutControlItem18"
        Me.FilterButtonItem.Size = New System.Drawing.Size(54, 40)
        Me.FilterButtonItem.TextSize = New System.Drawing.Size(0, 0)
        Me.FilterButtonItem.TextVisible = False
        '
        'SearchButtonItem
        '
        Me.SearchButtonItem.Control = Me.SearchButton
        Me.SearchButtonItem.CustomizationFormText = "LayoutControlItem5"
        Me.SearchButtonItem.Location = New System.Drawing.Point(0, 72)
        Me.SearchButtonItem.Name = "LayoutControlItem5"
        Me.SearchButtonItem.Size = New System.Drawing.Size(153, 42)
        Me.SearchButtonItem.TextSize = New System.Drawing.Size(0, 0)
        Me.SearchButtonItem.TextVisible = False
        '
        'frmLetture
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.ClientSize = New System.Drawing.Size(632, 845)
        Me.Controls.Add(Me.MainLayout)
        Me.IconOptions.Icon = CType(resources.GetObject("frmLetture.IconOptions.Icon"), System.Drawing.Icon)
        Me.Name = "frmLetture"
        Me.Text = "Inserimento dati di inventario"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.ReadingsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReadingList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSession, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReadingsView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArticleRepositoryEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArticleList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArticleLookup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookupView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuantityEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RootGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArticleItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuantityItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaveButtonItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReadingsGridItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CloseButtonItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpacerItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeypadItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CancelButtonItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeleteButtonItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FilterButtonItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchButtonItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents ArticleLookup As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents LookupView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SearchEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RootGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents SearchItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ArticleItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents QuantityItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DataSession As DevExpress.Xpo.Session
    Friend WithEvents ArticleList As DevExpress.Xpo.XPCollection
    Friend WithEvents SaveButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveButtonItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ReadingsGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents ReadingList As DevExpress.Xpo.XPCollection
    Friend WithEvents ReadingsView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ArticleColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ArticleRepositoryEdit As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents LotColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CodeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ReadingsGridItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CloseButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CloseButtonItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SpacerItem As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents Keypad As NumericKeypad
    Friend WithEvents KeypadItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TopSplitter As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents CancelButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelButtonItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BottomSplitter As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents NameColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DisplayColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents QuantityColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DetailColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DeleteButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DeleteButtonItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents FilterButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ExtraColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents FilterButtonItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SearchButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SearchButtonItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents QuantityEdit As DevExpress.XtraEditors.TextEdit
End Class
