Imports System.Xml.Linq
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo
Imports synoTro.dbInventario

''' <summary>Rilegge un file di export YEXP come letture.</summary>
Friend NotInheritable Class DataLoader

    Friend Shared Sub ImportData()
        Using dlg As New OpenFileDialog()
            ' The filter offers only .eio files. The overload called below reads the chosen file
            ' as XML, with YLET elements directly under the root.
            dlg.Filter = "file eio (*.eio)|*.eio"
            If dlg.ShowDialog() = DialogResult.OK Then
                ImportData(dlg.FileName)
            End If
        End Using
    End Sub

    ''' <summary>Una lettura per ogni YLET il cui codice articolo esiste; gli altri sono saltati.</summary>
    Friend Shared Sub ImportData(ByVal fileName As String)
        ' The whole file is loaded and parsed before anything is written. Malformed XML therefore
        ' throws before any lettura is saved.
        Dim doc As XDocument = XDocument.Load(fileName)
        ' A Session does not batch writes the way a UnitOfWork does, so each Save below is written
        ' at once. If a later row throws, the rows before it stay saved.
        Using s As New Session()
            For Each yLet As XElement In doc.Root.Elements("YLET")
                Dim a As articolo = s.FindObject(Of articolo)(CriteriaOperator.Parse("idArticolo = ?", CStr(yLet.Element("YLETCOD_ART"))))
                If a Is Nothing Then Continue For
                Dim l As New lettura(s)
                l.gid = Guid.NewGuid
                l.idArticolo = a
                ' The invariant culture makes the dot the decimal separator. CInt rounds halves to
                ' even: 2.5 becomes 2 and 3.5 becomes 4. A missing YLETQTA element passes Nothing
                ' to Decimal.Parse, which throws and ends the import partway.
                l.qta = CInt(Decimal.Parse(CStr(yLet.Element("YLETQTA")), Globalization.CultureInfo.InvariantCulture))
                l.dataCreazione = Date.Now
                l.dataUltimaModifica = Date.Now
                l.Save()
            Next
        End Using
    End Sub

End Class
