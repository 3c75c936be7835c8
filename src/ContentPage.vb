''' ======================================================================================================================
''' <summary>
''' Documentation browser per la configurazione iniziale e le opzioni di gestione delle Agenzie
''' </summary>
Public Class ContentPage : Inherits ModuleBase
	''' <summary>
	''' Without a key, the page defaults to GestioneSistema.
	''' </summary>
	Public Sub New()
		MyBase.New("GestioneSistema")
	End Sub
	''' <summary>
	''' The key is handed to the base unchanged.
	''' </summary>
	Public Sub New(ByVal sChiaveFiles As String)
		MyBase.New(sChiaveFiles)
	End Sub
End Class
