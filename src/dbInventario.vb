Imports DevExpress.Xpo

''' <summary>
'''   classi persistenti dell'inventario: articoli, codici a barre e letture
''' </summary>
Namespace dbInventario

    ''' <summary>
    '''   articolo di magazzino
    ''' </summary>
    Public Class articolo
        Inherits XPBaseObject

        Public Sub New(ByVal session As Session)
            MyBase.New(session)
        End Sub

        <Key(True)>
        Public Property gid As Guid
        ''' <summary>codice dell'articolo</summary>
        Public Property idArticolo As String
        Public Property descrizione As String
        ''' <summary>giacenza</summary>
        Public Property esistenza As Decimal
        ''' <summary>prezzo di listino</summary>
        Public Property listino As Decimal
        Public Property dataCreazione As DateTime
        Public Property dataUltimaModifica As DateTime

        ''' <summary>
        '''   il prezzo di listino, per la colonna "Prezzo di Listino" della ricerca articoli
        ''' </summary>
        Public ReadOnly Property prezzo1 As Decimal
            Get
                Return listino
            End Get
        End Property

    End Class

    ''' <summary>
    '''   codice a barre di un articolo
    ''' </summary>
    Public Class barcode
        Inherits XPBaseObject

        Public Sub New(ByVal session As Session)
            MyBase.New(session)
        End Sub

        <Key(True)>
        Public Property gid As Guid
        Public Property idArticolo As articolo
        Public Property codiceABarre As String
        Public Property dataCreazione As DateTime
        Public Property dataUltimaModifica As DateTime

    End Class

    ''' <summary>
    '''   lettura (conteggio) di un articolo
    ''' </summary>
    Public Class lettura
        Inherits XPBaseObject

        Public Sub New(ByVal session As Session)
            MyBase.New(session)
        End Sub

        <Key(True)>
        Public Property gid As Guid
        Public Property idArticolo As articolo
        Public Property qta As Integer
        Public Property dataCreazione As DateTime
        Public Property dataUltimaModifica As DateTime

    End Class

End Namespace
