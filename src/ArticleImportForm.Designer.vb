<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArticleImportForm
    Inherits MainForm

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
        Me.LayoutControl = New DevExpress.XtraLayout.LayoutControl()
        Me.TitleLabel = New DevExpress.XtraEditors.LabelControl()
        Me.CloseButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ImportButton = New DevExpress.XtraEditors.SimpleButton()
        Me.gcColonne = New DevExpress.XtraGrid.GridControl()
        Me.MapCollection = New DevExpress.Xpo.XPCollection(Me.components)
        Me.Session = New DevExpress.Xpo.Session(Me.components)
        Me.gvColonne = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CodeColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DescriptionColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FieldLookup = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.FieldCollection = New DevExpress.Xpo.XPCollection(Me.components)
        Me.Spreadsheet = New DevExpress.XtraSpreadsheet.SpreadsheetControl()
        Me.RootGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.SpreadsheetItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Splitter = New DevExpress.XtraLayout.SplitterItem()
        Me.ButtonGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.GridItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ImportButtonItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CloseButtonItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TitleItem = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl.SuspendLayout()
        CType(Me.gcColonne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MapCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Session, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvColonne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FieldLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FieldCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RootGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpreadsheetItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Splitter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportButtonItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CloseButtonItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TitleItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl
        '
        Me.LayoutControl.Controls.Add(Me.TitleLabel)
        Me.LayoutControl.Controls.Add(Me.CloseButton)
        Me.LayoutControl.Controls.Add(Me.ImportButton)
        Me.LayoutControl.Controls.Add(Me.gcColonne)
        Me.LayoutControl.Controls.Add(Me.Spreadsheet)
        Me.LayoutControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl.Name = "layoutControl1"
        Me.LayoutControl.Root = Me.RootGroup
        Me.LayoutControl.Size = New System.Drawing.Size(925, 527)
        Me.LayoutControl.TabIndex = 0
        Me.LayoutControl.Text = "layoutControl1"
        '
        'TitleLabel
        '
        Me.TitleLabel.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.TitleLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.TitleLabel.Location = New System.Drawing.Point(570, 12)
        Me.TitleLabel.Name = "lb"
        Me.TitleLabel.Size = New System.Drawing.Size(343, 25)
        Me.TitleLabel.StyleController = Me.LayoutControl
        Me.TitleLabel.TabIndex = 5
        Me.TitleLabel.Text = "Definizione del tracciato del file Excel"
        '
        'CloseButton
        '
        Me.CloseButton.Image = ImageResources.imgAnnulla24
        Me.CloseButton.Location = New System.Drawing.Point(570, 477)
        Me.CloseButton.Name = "btnAnnulla"
        Me.CloseButton.Size = New System.Drawing.Size(169, 38)
        Me.CloseButton.StyleController = Me.LayoutControl
        Me.CloseButton.TabIndex = 7
        Me.CloseButton.Text = "Annulla uscendo"
        '
        'ImportButton
        '
        Me.ImportButton.Image = ImageResources.imgSalva24
        Me.ImportButton.Location = New System.Drawing.Point(743, 477)
        Me.ImportButton.Name = "btnSalvaImporta"
        Me.ImportButton.Size = New System.Drawing.Size(170, 38)
        Me.ImportButton.StyleController = Me.LayoutControl
        Me.ImportButton.TabIndex = 6
        Me.ImportButton.Text = "Salva e import"
        '
        'gcColonne
        '
        Me.gcColonne.Cursor = System.Windows.Forms.Cursors.Default
        Me.gcColonne.DataSource = Me.MapCollection
        Me.gcColonne.Location = New System.Drawing.Point(570, 41)
        Me.gcColonne.MainView = Me.gvColonne
        Me.gcColonne.Name = "gcColonne"
        Me.gcColonne.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.FieldLookup})
        Me.gcColonne.Size = New System.Drawing.Size(343, 432)
        Me.gcColonne.TabIndex = 5
        Me.gcColonne.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvColonne})
        '
        'MapCollection
        '
        Me.MapCollection.ObjectType = GetType(synoTro.xlsImp.ColumnMap)
        Me.MapCollection.Session = Me.Session
        '
        'Session
        '
        Me.Session.IsObjectModifiedOnNonPersistentPropertyChange = Nothing
        Me.Session.TrackPropertiesModifications = False
        '
        'gvColonne
        '
        Me.gvColonne.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.CodeColumn, Me.DescriptionColumn})
        Me.gvColonne.GridControl = Me.gcColonne
        Me.gvColonne.Name = "gvColonne"
        Me.gvColonne.OptionsView.ShowGroupPanel = False
        '
        'CodeColumn
        '
        Me.CodeColumn.FieldName = "importaIn"
        Me.CodeColumn.Name = "gcfindElem"
        Me.CodeColumn.Visible = True
        Me.CodeColumn.VisibleIndex = 0
        '
        'DescriptionColumn
        '
        Me.DescriptionColumn.ColumnEdit = Me.FieldLookup
        Me.DescriptionColumn.FieldName = "da"
        Me.DescriptionColumn.Name = "gcEsclFromImp"
        Me.DescriptionColumn.Visible = True
        Me.DescriptionColumn.VisibleIndex = 1
        '
        'FieldLookup
        '
        Me.FieldLookup.AutoHeight = False
        Me.FieldLookup.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.FieldLookup.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("indice", "indice", 39, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("descrizione", "descrizione", 63, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("indice", "indice", 37, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Far)})
        Me.FieldLookup.DataSource = Me.FieldCollection
        Me.FieldLookup.DisplayMember = "descrizione"
        Me.FieldLookup.Name = "Ilu"
        Me.FieldLookup.NullText = "MATCH NOT FOUND"
        Me.FieldLookup.ValueMember = "indice"
        '
        'FieldCollection
        '
        Me.FieldCollection.ObjectType = GetType(synoTro.xlsImp.campiDaImportare)
        Me.FieldCollection.Session = Me.Session
        '
        'Spreadsheet
        '
        Me.Spreadsheet.Location = New System.Drawing.Point(12, 12)
        Me.Spreadsheet.Name = "spreadsheetControl1"
        Me.Spreadsheet.Size = New System.Drawing.Size(549, 503)
        Me.Spreadsheet.TabIndex = 4
        Me.Spreadsheet.Text = "spreadsheetControl1"
        '
        'RootGroup
        '
        Me.RootGroup.CustomizationFormText = "Excel"
        Me.RootGroup.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.RootGroup.GroupBordersVisible = False
        Me.RootGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.SpreadsheetItem, Me.Splitter, Me.ButtonGroup})
        Me.RootGroup.Location = New System.Drawing.Point(0, 0)
        Me.RootGroup.Name = "Excel"
        Me.RootGroup.Size = New System.Drawing.Size(925, 527)
        Me.RootGroup.Text = "Excel"
        Me.RootGroup.TextVisible = False
        '
        'SpreadsheetItem
        '
        Me.SpreadsheetItem.Control = Me.Spreadsheet
        Me.SpreadsheetItem.CustomizationFormText = "liSpreadsheet"
        Me.SpreadsheetItem.Location = New System.Drawing.Point(0, 0)
        Me.SpreadsheetItem.Name = "liSpreadsheet"
        Me.SpreadsheetItem.Size = New System.Drawing.Size(553, 507)
        Me.SpreadsheetItem.Text = "liSpreadsheet"
        Me.SpreadsheetItem.TextSize = New System.Drawing.Size(0, 0)
        Me.SpreadsheetItem.TextToControlDistance = 0
        Me.SpreadsheetItem.TextVisible = False
        '
        'Splitter
        '
        Me.Splitter.AllowHotTrack = True
        Me.Splitter.CustomizationFormText = "splitterItem1"
        Me.Splitter.Location = New System.Drawing.Point(553, 0)
        Me.Splitter.Name = "splitterItem1"
        Me.Splitter.Size = New System.Drawing.Size(5, 507)
        '
        'ButtonGroup
        '
        Me.ButtonGroup.CustomizationFormText = "layoutControlGroup2"
        Me.ButtonGroup.GroupBordersVisible = False
        Me.ButtonGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.GridItem, Me.ImportButtonItem, Me.CloseButtonItem, Me.TitleItem})
        Me.ButtonGroup.Location = New System.Drawing.Point(558, 0)
        Me.ButtonGroup.Name = "layoutControlGroup2"
        Me.ButtonGroup.Size = New System.Drawing.Size(347, 507)
        Me.ButtonGroup.Text = "layoutControlGroup2"
        '
        'GridItem
        '
        Me.GridItem.Control = Me.gcColonne
        Me.GridItem.CustomizationFormText = "liGcColonne"
        Me.GridItem.Location = New System.Drawing.Point(0, 29)
        Me.GridItem.Name = "liGcColonne"
        Me.GridItem.Size = New System.Drawing.Size(347, 436)
        Me.GridItem.Text = "liGcColonne"
        Me.GridItem.TextSize = New System.Drawing.Size(0, 0)
        Me.GridItem.TextToControlDistance = 0
        Me.GridItem.TextVisible = False
        '
        'ImportButtonItem
        '
        Me.ImportButtonItem.Control = Me.ImportButton
        Me.ImportButtonItem.CustomizationFormText = "liBntSalva"
        Me.ImportButtonItem.Location = New System.Drawing.Point(173, 465)
        Me.ImportButtonItem.Name = "liBntSalva"
        Me.ImportButtonItem.Size = New System.Drawing.Size(174, 42)
        Me.ImportButtonItem.Text = "liBntSalva"
        Me.ImportButtonItem.TextSize = New System.Drawing.Size(0, 0)
        Me.ImportButtonItem.TextToControlDistance = 0
        Me.ImportButtonItem.TextVisible = False
        '
        'CloseButtonItem
        '
        Me.CloseButtonItem.Control = Me.CloseButton
        Me.CloseButtonItem.CustomizationFormText = "liBtnAnnulla"
        Me.CloseButtonItem.Location = New System.Drawing.Point(0, 465)
        Me.CloseButtonItem.Name = "liBtnAnnulla"
        Me.CloseButtonItem.Size = New System.Drawing.Size(173, 42)
        Me.CloseButtonItem.Text = "liBtnAnnulla"
        Me.CloseButtonItem.TextSize = New System.Drawing.Size(0, 0)
        Me.CloseButtonItem.TextToControlDistance = 0
        Me.CloseButtonItem.TextVisible = False
        '
        'TitleItem
        '
        Me.TitleItem.Control = Me.TitleLabel
        Me.TitleItem.CustomizationFormText = "liLb"
        Me.TitleItem.Location = New System.Drawing.Point(0, 0)
        Me.TitleItem.Name = "liLb"
        Me.TitleItem.Size = New System.Drawing.Size(347, 29)
        Me.TitleItem.Text = "liLb"
        Me.TitleItem.TextSize = New System.Drawing.Size(0, 0)
        Me.TitleItem.TextToControlDistance = 0
        Me.TitleItem.TextVisible = False
        '
        'ArticleImportForm
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(925, 527)
        Me.Controls.Add(Me.LayoutControl)
        Me.Name = "frmColonneExcel"
        Me.Text = "Definizione dell'export Excell"
        CType(Me.LayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl.ResumeLayout(False)
        CType(Me.gcColonne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MapCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Session, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvColonne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FieldLookup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FieldCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RootGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpreadsheetItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Splitter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportButtonItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CloseButtonItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TitleItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents RootGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents gcColonne As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvColonne As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Spreadsheet As DevExpress.XtraSpreadsheet.SpreadsheetControl
    Friend WithEvents SpreadsheetItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GridItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Splitter As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents Session As DevExpress.Xpo.Session
    Friend WithEvents MapCollection As DevExpress.Xpo.XPCollection
    Friend WithEvents TitleLabel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CloseButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImportButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ButtonGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ImportButtonItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CloseButtonItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TitleItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CodeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DescriptionColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents FieldLookup As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents FieldCollection As DevExpress.Xpo.XPCollection
End Class
