<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TileMenuControl
	Inherits DevExpress.XtraEditors.XtraUserControl

	'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
	'Non modificarla mediante l'editor del codice.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim TileItemElement1 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
		Dim TileItemElement2 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
		Dim TileItemElement3 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
		Dim TileItemElement4 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
		Dim TileItemElement5 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
		Dim TileItemElement6 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
		Dim TileItemElement7 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
		Me.TileControl2 = New DevExpress.XtraEditors.TileControl()
		Me.TileGroup2 = New DevExpress.XtraEditors.TileGroup()
		Me.tiAziende = New DevExpress.XtraEditors.TileItem()
		Me.tiUtenti = New DevExpress.XtraEditors.TileItem()
		Me.tiDbaseUpdates = New DevExpress.XtraEditors.TileItem()
		Me.layMain = New DevExpress.XtraLayout.LayoutControl()
		Me.layMainGroup = New DevExpress.XtraLayout.LayoutControlGroup()
		Me.lciMain = New DevExpress.XtraLayout.LayoutControlItem()
		Me.tiSoftwareUpdates = New DevExpress.XtraEditors.TileItem()
		CType(Me.layMain, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.layMain.SuspendLayout()
		CType(Me.layMainGroup, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lciMain, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'TileControl2
		'
		Me.TileControl2.Groups.Add(Me.TileGroup2)
		Me.TileControl2.ItemSize = 80
		Me.TileControl2.Location = New System.Drawing.Point(12, 12)
		Me.TileControl2.MaxId = 4
		Me.TileControl2.Name = "TileControl2"
		Me.TileControl2.Size = New System.Drawing.Size(661, 322)
		Me.TileControl2.TabIndex = 0
		Me.TileControl2.Text = "TileControl2"
		'
		'TileGroup2
		'
		Me.TileGroup2.Items.Add(Me.tiAziende)
		Me.TileGroup2.Items.Add(Me.tiUtenti)
		Me.TileGroup2.Items.Add(Me.tiDbaseUpdates)
		Me.TileGroup2.Items.Add(Me.tiSoftwareUpdates)
		Me.TileGroup2.Name = "TileGroup2"
		'
		'tiAziende
		'
		TileItemElement1.Text = "Aziende"
		TileItemElement2.ImageOptions.Image = ImageResources.AzHome32
		TileItemElement2.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleRight
		TileItemElement2.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
		TileItemElement2.Text = String.Empty
		Me.tiAziende.Elements.Add(TileItemElement1)
		Me.tiAziende.Elements.Add(TileItemElement2)
		Me.tiAziende.Id = 1
		Me.tiAziende.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
		Me.tiAziende.Name = "tiAziende"
		'
		'tiUtenti
		'
		TileItemElement3.Text = "Utenti"
		TileItemElement4.ImageOptions.Image = ImageResources.User32
		TileItemElement4.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleRight
		TileItemElement4.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
		TileItemElement4.Text = String.Empty
		Me.tiUtenti.Elements.Add(TileItemElement3)
		Me.tiUtenti.Elements.Add(TileItemElement4)
		Me.tiUtenti.Id = 0
		Me.tiUtenti.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
		Me.tiUtenti.Name = "tiUtenti"
		'
		'tiDbaseUpdates
		'
		TileItemElement5.Text = "DbaseUpdates"
		TileItemElement6.ImageOptions.Image = ImageResources.DBUpdate32
		TileItemElement6.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleRight
		TileItemElement6.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.NoScale
		TileItemElement6.Text = String.Empty
		Me.tiDbaseUpdates.Elements.Add(TileItemElement5)
		Me.tiDbaseUpdates.Elements.Add(TileItemElement6)
		Me.tiDbaseUpdates.Id = 2
		Me.tiDbaseUpdates.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
		Me.tiDbaseUpdates.Name = "tiDbaseUpdates"
		'
		'layMain
		'
		Me.layMain.Controls.Add(Me.TileControl2)
		Me.layMain.Dock = System.Windows.Forms.DockStyle.Fill
		Me.layMain.Location = New System.Drawing.Point(0, 0)
		Me.layMain.Name = "layMain"
		Me.layMain.Root = Me.layMainGroup
		Me.layMain.Size = New System.Drawing.Size(685, 346)
		Me.layMain.TabIndex = 1
		Me.layMain.Text = "layMain"
		'
		'layMainGroup
		'
		Me.layMainGroup.CustomizationFormText = "layMainGroup"
		Me.layMainGroup.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
		Me.layMainGroup.GroupBordersVisible = False
		Me.layMainGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciMain})
		Me.layMainGroup.Name = "layMainGroup"
		Me.layMainGroup.Size = New System.Drawing.Size(685, 346)
		Me.layMainGroup.TextVisible = False
		'
		'lciMain
		'
		Me.lciMain.Control = Me.TileControl2
		Me.lciMain.CustomizationFormText = "lciMain"
		Me.lciMain.Location = New System.Drawing.Point(0, 0)
		Me.lciMain.Name = "lciMain"
		Me.lciMain.Size = New System.Drawing.Size(665, 326)
		Me.lciMain.TextSize = New System.Drawing.Size(0, 0)
		Me.lciMain.TextVisible = False
		'
		'tiSoftwareUpdates
		'
		TileItemElement7.ImageOptions.Image = ImageResources.SoftwareUpdate32
		TileItemElement7.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleRight
		TileItemElement7.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
		TileItemElement7.Text = "Software Updates"
		Me.tiSoftwareUpdates.Elements.Add(TileItemElement7)
		Me.tiSoftwareUpdates.Id = 3
		Me.tiSoftwareUpdates.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
		Me.tiSoftwareUpdates.Name = "tiSoftwareUpdates"
		'
		'gbGestioneSistema
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.layMain)
		Me.Name = "gbGestioneSistema"
		Me.Size = New System.Drawing.Size(685, 346)
		CType(Me.layMain, System.ComponentModel.ISupportInitialize).EndInit()
		Me.layMain.ResumeLayout(False)
		CType(Me.layMainGroup, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lciMain, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents TileControl2 As DevExpress.XtraEditors.TileControl
	Friend WithEvents TileGroup2 As DevExpress.XtraEditors.TileGroup
	Friend WithEvents tiAziende As DevExpress.XtraEditors.TileItem
	Friend WithEvents tiUtenti As DevExpress.XtraEditors.TileItem
	Friend WithEvents tiDbaseUpdates As DevExpress.XtraEditors.TileItem
	Friend WithEvents layMain As DevExpress.XtraLayout.LayoutControl
	Friend WithEvents layMainGroup As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents lciMain As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents tiSoftwareUpdates As DevExpress.XtraEditors.TileItem
End Class
