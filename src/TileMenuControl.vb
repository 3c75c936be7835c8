''' <summary>
''' Routes tile clicks to navigation on the main form returned by Startup.GetMainForm: two tiles
''' activate a container in its View, and two open a child form by name.
''' </summary>
Public NotInheritable Class TileMenuControl
	''' ======================================================================================================================
	''' <summary>
	''' Inizializzazione.
	''' </summary>
	Public Sub New()
		' Must run first: it assigns the WithEvents tiles, which attaches the Handles handlers
		' below.
		Me.InitializeComponent()
	End Sub
	''' <summary>
	''' Shows ReadingsPage; the main form is fetched separately for the view and for the page.
	''' </summary>
	Private Sub TileItemUtenti_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles tiUtenti.ItemClick
		Startup.GetMainForm().View.ActivateContainer(Startup.GetMainForm().ReadingsPage)
	End Sub
	''' <summary>
	''' Returns the view to MainTileContainer.
	''' </summary>
	Private Sub TileItemAziende_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles tiAziende.ItemClick
		Startup.GetMainForm().View.ActivateContainer(Startup.GetMainForm().MainTileContainer)
	End Sub
	''' <summary>
	''' Child forms are opened by string name, here "frmLetture".
	''' </summary>
	Private Sub TileItemDbaseUpdates_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles tiDbaseUpdates.ItemClick
		Startup.GetMainForm().openChildForm("frmLetture")
	End Sub
	''' <summary>
	''' Same path, opening "frmSettings".
	''' </summary>
	Private Sub TileItemSoftwareUpdates_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles tiSoftwareUpdates.ItemClick
		Startup.GetMainForm().openChildForm("frmSettings")
	End Sub

End Class
