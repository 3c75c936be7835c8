''' <summary>Costanti comuni del programma.</summary>
Friend Module Costanti
    ''' <summary>
    ''' Const values are copied into each place that uses them at compile time, so a changed text
    ''' takes effect only once the code using it is rebuilt.
    ''' </summary>
    Friend Const OUTMSG_NOTEXISTBARCODE As String = "Codice non trovato."
    Friend Const OUTMSG_NOTSELECTEDARTICLE As String = "Selezionare un articolo."
    Friend Const OUTMSG_NUMERICVALUE As String = "La quantità deve essere un numero intero."
    Friend Const MSGERROR_TITLE As String = "Attenzione"
    ''' <summary>Layout a bande di frmLetture.</summary>
    Friend Const cstLayoutFisso As String = "bande"
    Friend Const cstTipoLayoutDefault As String = "standard"
    Friend Const CFG_DB As String = "Database"
End Module

Friend NotInheritable Class cKey
    Friend Const SYS_SETTINGS As String = "Software\synoTro"
    Friend Const SECTION_BARCODE As String = "Barcode"
End Class

Friend NotInheritable Class sn
    Friend Const SYS_LASTDB_CONNECTION As String = "LastDbConnection"
End Class

''' <summary>Edizioni del programma, confrontate con l'impostazione di edizione.</summary>
Friend NotInheritable Class enuInvFacileVersion
    ''' <summary>
    ''' The value is the member's own name, so comparing it with the edition setting matches on
    ''' exactly this text.
    ''' </summary>
    Friend Const GestioneMagazzino As String = "GestioneMagazzino"
End Class
