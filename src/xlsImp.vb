Imports DevExpress.Xpo

''' <summary>
'''   tabelle di appoggio dell'importazione degli articoli da Excel
''' </summary>
Namespace xlsImp

    ''' <summary>
    '''   colonna del file Excel (intestazione e indice a partire da 0)
    ''' </summary>
    Public Class campiDaImportare
        Inherits XPBaseObject

        Public Sub New(ByVal session As Session)
            MyBase.New(session)
        End Sub

        ''' <summary>chiave: è il valore scelto nella lookup (ValueMember "indice")</summary>
        <Key()>
        Public Property indice As Integer
        Public Property descrizione As String

    End Class

    ''' <summary>
    '''   campo di destinazione (Codice, Descrizione, ...) e la colonna Excel da cui importarlo
    ''' </summary>
    Public Class ColumnMap
        Inherits XPObject

        Public Sub New(ByVal session As Session)
            MyBase.New(session)
        End Sub

        Public Property importaIn As String
        Public Property da As campiDaImportare

    End Class

    ''' <summary>
    '''   articolo letto dal file Excel, da confermare prima di salvarlo in anagrafica
    ''' </summary>
    Public Class impArticolo
        Inherits XPBaseObject

        Public Sub New(ByVal session As Session)
            MyBase.New(session)
        End Sub

        <Key(True)>
        Public Property gid As Guid
        Public Property idArticolo As String
        Public Property descrizione As String
        Public Property listino As Decimal
        Public Property esistenza As Decimal
        Public Property barcode As String

    End Class

End Namespace
