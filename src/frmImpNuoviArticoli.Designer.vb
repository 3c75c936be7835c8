<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpNuoviArticoli
    Inherits MainForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.CancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me.OkButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ArticlesGrid = New DevExpress.XtraGrid.GridControl()
        Me.ArticlesView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RootGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.GridItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.OkItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CancelItem = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.ArticlesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArticlesView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RootGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OkItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CancelItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.CancelButton)
        Me.MainLayout.Controls.Add(Me.OkButton)
        Me.MainLayout.Controls.Add(Me.ArticlesGrid)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "LayoutControl1"
        Me.MainLayout.Root = Me.RootGroup
        Me.MainLayout.Size = New System.Drawing.Size(751, 347)
        Me.MainLayout.TabIndex = 3
        Me.MainLayout.Text = "LayoutControl1"
        '
        'CancelButton
        '
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Image = ImageResources.icoAnnullaFoglioB
        Me.CancelButton.Location = New System.Drawing.Point(12, 297)
        Me.CancelButton.Name = "SimpleButton3"
        Me.CancelButton.Size = New System.Drawing.Size(360, 38)
        Me.CancelButton.StyleController = Me.MainLayout
        Me.CancelButton.TabIndex = 6
        Me.CancelButton.Text = "Chiudi Finestra senza importare nessun articolo"
        '
        'OkButton
        '
        Me.OkButton.Image = ImageResources.icoOKB
        Me.OkButton.Location = New System.Drawing.Point(376, 297)
        Me.OkButton.Name = "btnConferma"
        Me.OkButton.Size = New System.Drawing.Size(363, 38)
        Me.OkButton.StyleController = Me.MainLayout
        Me.OkButton.TabIndex = 5
        Me.OkButton.Text = "Conferma"
        '
        'ArticlesGrid
        '
        Me.ArticlesGrid.Cursor = System.Windows.Forms.Cursors.Default
        Me.ArticlesGrid.Location = New System.Drawing.Point(12, 12)
        Me.ArticlesGrid.MainView = Me.ArticlesView
        Me.ArticlesGrid.Name = "GridControl1"
        Me.ArticlesGrid.Size = New System.Drawing.Size(727, 281)
        Me.ArticlesGrid.TabIndex = 4
        Me.ArticlesGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ArticlesView})
        '
        'ArticlesView
        '
        Me.ArticlesView.GridControl = Me.ArticlesGrid
        Me.ArticlesView.Name = "GridView1"
        Me.ArticlesView.OptionsView.ShowGroupPanel = False
        '
        'RootGroup
        '
        Me.RootGroup.CustomizationFormText = "Root"
        Me.RootGroup.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.RootGroup.GroupBordersVisible = False
        Me.RootGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.GridItem, Me.OkItem, Me.CancelItem})
        Me.RootGroup.Location = New System.Drawing.Point(0, 0)
        Me.RootGroup.Name = "Root"
        Me.RootGroup.Size = New System.Drawing.Size(751, 347)
        Me.RootGroup.Text = "Root"
        Me.RootGroup.TextVisible = False
        '
        'GridItem
        '
        Me.GridItem.Control = Me.ArticlesGrid
        Me.GridItem.CustomizationFormText = "LayoutControlItem1"
        Me.GridItem.Location = New System.Drawing.Point(0, 0)
        Me.GridItem.Name = "LayoutControlItem1"
        Me.GridItem.Size = New System.Drawing.Size(731, 285)
        Me.GridItem.Text = "LayoutControlItem1"
        Me.GridItem.TextSize = New System.Drawing.Size(0, 0)
        Me.GridItem.TextToControlDistance = 0
        Me.GridItem.TextVisible = False
        '
        'OkItem
        '
        Me.OkItem.Control = Me.OkButton
        Me.OkItem.CustomizationFormText = "LayoutControlItem2"
        Me.OkItem.Location = New System.Drawing.Point(364, 285)
        Me.OkItem.Name = "LayoutControlItem2"
        Me.OkItem.Size = New System.Drawing.Size(367, 42)
        Me.OkItem.Text = "LayoutControlItem2"
        Me.OkItem.TextSize = New System.Drawing.Size(0, 0)
        Me.OkItem.TextToControlDistance = 0
        Me.OkItem.TextVisible = False
        '
        'CancelItem
        '
        Me.CancelItem.Control = Me.CancelButton
        Me.CancelItem.CustomizationFormText = "LayoutControlItem4"
        Me.CancelItem.Location = New System.Drawing.Point(0, 285)
        Me.CancelItem.Name = "LayoutControlItem4"
        Me.CancelItem.Size = New System.Drawing.Size(364, 42)
        Me.CancelItem.Text = "LayoutControlItem4"
        Me.CancelItem.TextSize = New System.Drawing.Size(0, 0)
        Me.CancelItem.TextToControlDistance = 0
        Me.CancelItem.TextVisible = False
        '
        'frmImpNuoviArticoli
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(751, 347)
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "frmImpNuoviArticoli"
        Me.Text = "Importazione guidata articoli"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.ArticlesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArticlesView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RootGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OkItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CancelItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend Shadows WithEvents CancelButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OkButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ArticlesGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents ArticlesView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RootGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents GridItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents OkItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CancelItem As DevExpress.XtraLayout.LayoutControlItem
End Class
