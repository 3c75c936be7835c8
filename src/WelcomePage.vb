''' ======================================================================================================================
''' <summary>
''' Documentation browser per la configurazione del modulo di gestione azienda.
''' </summary>
Public NotInheritable Class WelcomePage : Inherits ModuleBase
	Public Sub New()
		' Content is always loaded under the fixed key GestioneAzienda.
		MyBase.New("GestioneAzienda")
	End Sub
End Class
