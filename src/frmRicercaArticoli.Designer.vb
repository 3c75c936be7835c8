<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRicercaArticoli
    Inherits DevExpress.XtraEditors.XtraForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRicercaArticoli))
        Me.Session = New DevExpress.Xpo.Session(Me.components)
        Me.ArticlesGrid = New DevExpress.XtraGrid.GridControl()
        Me.Articles = New DevExpress.Xpo.XPCollection(Me.components)
        Me.ArticlesView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SortColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DescriptionColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ValueColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SearchTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.FormLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me.QuickSearch = New DevExpress.XtraEditors.SearchControl()
        Me.RootGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.FilterItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GridItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SearchItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CancelItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.OkItem = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.Session, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArticlesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Articles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArticlesView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FormLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FormLayout.SuspendLayout()
        CType(Me.QuickSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RootGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FilterItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CancelItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OkItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Session
        '
        Me.Session.IsObjectModifiedOnNonPersistentPropertyChange = Nothing
        Me.Session.TrackPropertiesModifications = False
        '
        'ArticlesGrid
        '
        Me.ArticlesGrid.Cursor = System.Windows.Forms.Cursors.Default
        Me.ArticlesGrid.DataSource = Me.Articles
        Me.ArticlesGrid.Location = New System.Drawing.Point(3, 64)
        Me.ArticlesGrid.MainView = Me.ArticlesView
        Me.ArticlesGrid.Name = "GridControl"
        Me.ArticlesGrid.Size = New System.Drawing.Size(931, 294)
        Me.ArticlesGrid.TabIndex = 1
        Me.ArticlesGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ArticlesView})
        '
        'Articles
        '
        Me.Articles.ObjectType = GetType(dbInventario.articolo)
        Me.Articles.Session = Me.Session
        '
        'ArticlesView
        '
        Me.ArticlesView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ArticlesView.Appearance.HeaderPanel.Options.UseFont = True
        Me.ArticlesView.Appearance.Row.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ArticlesView.Appearance.Row.Options.UseFont = True
        Me.ArticlesView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.SortColumn, Me.DescriptionColumn, Me.ValueColumn, Me.DetailColumn})
        Me.ArticlesView.GridControl = Me.ArticlesGrid
        Me.ArticlesView.Name = "GridView1"
        Me.ArticlesView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.ArticlesView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.ArticlesView.OptionsBehavior.Editable = False
        Me.ArticlesView.OptionsDetail.EnableMasterViewMode = False
        Me.ArticlesView.OptionsView.HeaderFilterButtonShowMode = DevExpress.XtraEditors.Controls.FilterButtonShowMode.SmartTag
        Me.ArticlesView.OptionsView.ShowAutoFilterRow = True
        Me.ArticlesView.OptionsView.ShowGroupPanel = False
        Me.ArticlesView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.SortColumn, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'SortColumn
        '
        Me.SortColumn.FieldName = "idArticolo"
        Me.SortColumn.Name = "GridColumn1"
        Me.SortColumn.OptionsColumn.ReadOnly = True
        Me.SortColumn.Visible = True
        Me.SortColumn.VisibleIndex = 0
        Me.SortColumn.Width = 120
        '
        'DescriptionColumn
        '
        Me.DescriptionColumn.FieldName = "Descrizione"
        Me.DescriptionColumn.Name = "GridColumn2"
        Me.DescriptionColumn.OptionsColumn.ReadOnly = True
        Me.DescriptionColumn.Visible = True
        Me.DescriptionColumn.VisibleIndex = 1
        Me.DescriptionColumn.Width = 338
        '
        'ValueColumn
        '
        Me.ValueColumn.Caption = "Prezzo di Listino"
        Me.ValueColumn.DisplayFormat.FormatString = "{0:c}"
        Me.ValueColumn.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ValueColumn.FieldName = "prezzo1"
        Me.ValueColumn.Name = "GridColumn3"
        Me.ValueColumn.OptionsColumn.ReadOnly = True
        Me.ValueColumn.Visible = True
        Me.ValueColumn.VisibleIndex = 3
        Me.ValueColumn.Width = 134
        '
        'DetailColumn
        '
        Me.DetailColumn.FieldName = "barcode"
        Me.DetailColumn.Name = "GridColumn4"
        Me.DetailColumn.Visible = True
        Me.DetailColumn.VisibleIndex = 2
        Me.DetailColumn.Width = 122
        '
        'SearchTextEdit
        '
        Me.SearchTextEdit.Location = New System.Drawing.Point(3, 2)
        Me.SearchTextEdit.Name = "SearchLookUpEdit1View1"
        Me.SearchTextEdit.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.SearchTextEdit.Properties.Appearance.Options.UseFont = True
        Me.SearchTextEdit.Size = New System.Drawing.Size(931, 26)
        Me.SearchTextEdit.StyleController = Me.FormLayout
        Me.SearchTextEdit.TabIndex = 0
        '
        'FormLayout
        '
        Me.FormLayout.Controls.Add(Me.btnOK)
        Me.FormLayout.Controls.Add(Me.CancelButton)
        Me.FormLayout.Controls.Add(Me.QuickSearch)
        Me.FormLayout.Controls.Add(Me.SearchTextEdit)
        Me.FormLayout.Controls.Add(Me.ArticlesGrid)
        Me.FormLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormLayout.Location = New System.Drawing.Point(0, 0)
        Me.FormLayout.Name = "LayoutControl1"
        Me.FormLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1153, 208, 250, 350)
        Me.FormLayout.OptionsView.HighlightFocusedItem = True
        Me.FormLayout.Root = Me.RootGroup
        Me.FormLayout.Size = New System.Drawing.Size(937, 403)
        Me.FormLayout.TabIndex = 2
        Me.FormLayout.Text = "LayoutControl1"
        '
        'btnOK
        '
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(470, 362)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(464, 38)
        Me.btnOK.StyleController = Me.FormLayout
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'CancelButton
        '
        Me.CancelButton.Image = Global.ImageResources.global_delete_16x16
        Me.CancelButton.Location = New System.Drawing.Point(3, 362)
        Me.CancelButton.Name = "btnAnnulla"
        Me.CancelButton.Size = New System.Drawing.Size(463, 38)
        Me.CancelButton.StyleController = Me.FormLayout
        Me.CancelButton.TabIndex = 5
        Me.CancelButton.Text = "Annulla"
        '
        'QuickSearch
        '
        Me.QuickSearch.Client = Me.ArticlesGrid
        Me.QuickSearch.Location = New System.Drawing.Point(3, 32)
        Me.QuickSearch.Name = "SearchControl1"
        Me.QuickSearch.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.QuickSearch.Properties.Appearance.Options.UseFont = True
        Me.QuickSearch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
        Me.QuickSearch.Properties.Client = Me.ArticlesGrid
        Me.QuickSearch.Size = New System.Drawing.Size(931, 28)
        Me.QuickSearch.StyleController = Me.FormLayout
        Me.QuickSearch.TabIndex = 4
        '
        'RootGroup
        '
        Me.RootGroup.CustomizationFormText = "LayoutControlGroup1"
        Me.RootGroup.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.RootGroup.GroupBordersVisible = False
        Me.RootGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.FilterItem, Me.GridItem, Me.SearchItem, Me.CancelItem, Me.OkItem})
        Me.RootGroup.Location = New System.Drawing.Point(0, 0)
        Me.RootGroup.Name = "LayoutControlGroup1"
        Me.RootGroup.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.RootGroup.Size = New System.Drawing.Size(937, 403)
        Me.RootGroup.Text = "LayoutControlGroup1"
        Me.RootGroup.TextVisible = False
        '
        'FilterItem
        '
        Me.FilterItem.Control = Me.SearchTextEdit
        Me.FilterItem.CustomizationFormText = "LayoutControlItem1"
        Me.FilterItem.Location = New System.Drawing.Point(0, 0)
        Me.FilterItem.Name = "LayoutControlItem1"
        Me.FilterItem.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 1, 2)
        Me.FilterItem.Size = New System.Drawing.Size(935, 29)
        Me.FilterItem.Text = "LayoutControlItem1"
        Me.FilterItem.TextSize = New System.Drawing.Size(0, 0)
        Me.FilterItem.TextToControlDistance = 0
        Me.FilterItem.TextVisible = False
        '
        'GridItem
        '
        Me.GridItem.Control = Me.ArticlesGrid
        Me.GridItem.CustomizationFormText = "LayoutControlItem2"
        Me.GridItem.Location = New System.Drawing.Point(0, 61)
        Me.GridItem.Name = "LayoutControlItem2"
        Me.GridItem.Size = New System.Drawing.Size(935, 298)
        Me.GridItem.Text = "LayoutControlItem2"
        Me.GridItem.TextSize = New System.Drawing.Size(0, 0)
        Me.GridItem.TextToControlDistance = 0
        Me.GridItem.TextVisible = False
        '
        'SearchItem
        '
        Me.SearchItem.Control = Me.QuickSearch
        Me.SearchItem.CustomizationFormText = "LayoutControlItem3"
        Me.SearchItem.Location = New System.Drawing.Point(0, 29)
        Me.SearchItem.Name = "LayoutControlItem3"
        Me.SearchItem.Size = New System.Drawing.Size(935, 32)
        Me.SearchItem.Text = "LayoutControlItem3"
        Me.SearchItem.TextSize = New System.Drawing.Size(0, 0)
        Me.SearchItem.TextToControlDistance = 0
        Me.SearchItem.TextVisible = False
        Me.SearchItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.OnlyInCustomization
        '
        'CancelItem
        '
        Me.CancelItem.Control = Me.CancelButton
        Me.CancelItem.CustomizationFormText = "LayoutControlItem4"
        Me.CancelItem.Location = New System.Drawing.Point(0, 359)
        Me.CancelItem.Name = "LayoutControlItem4"
        Me.CancelItem.Size = New System.Drawing.Size(467, 42)
        Me.CancelItem.Text = "LayoutControlItem4"
        Me.CancelItem.TextSize = New System.Drawing.Size(0, 0)
        Me.CancelItem.TextToControlDistance = 0
        Me.CancelItem.TextVisible = False
        '
        'OkItem
        '
        Me.OkItem.Control = Me.btnOK
        Me.OkItem.CustomizationFormText = "LayoutControlItem5"
        Me.OkItem.Location = New System.Drawing.Point(467, 359)
        Me.OkItem.Name = "LayoutControlItem5"
        Me.OkItem.Size = New System.Drawing.Size(468, 42)
        Me.OkItem.Text = "LayoutControlItem5"
        Me.OkItem.TextSize = New System.Drawing.Size(0, 0)
        Me.OkItem.TextToControlDistance = 0
        Me.OkItem.TextVisible = False
        '
        'frmRicercaArticoli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(937, 403)
        Me.Controls.Add(Me.FormLayout)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRicercaArticoli"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ricerca Articoli"
        CType(Me.Session, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArticlesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Articles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArticlesView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FormLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FormLayout.ResumeLayout(False)
        CType(Me.QuickSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RootGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FilterItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CancelItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OkItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Session As DevExpress.Xpo.Session
    Friend WithEvents ArticlesGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents ArticlesView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SortColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DescriptionColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ValueColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SearchTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents FormLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents RootGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents FilterItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GridItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Articles As DevExpress.Xpo.XPCollection
    Friend WithEvents QuickSearch As DevExpress.XtraEditors.SearchControl
    Friend WithEvents SearchItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend Shadows WithEvents CancelButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents OkItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DetailColumn As DevExpress.XtraGrid.Columns.GridColumn
End Class
