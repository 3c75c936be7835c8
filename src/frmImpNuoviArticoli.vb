' A dialog that lists staged article records in a grid and, on OK, copies each one into a new
' inventory article within one XPO session. It also adds a linked barcode record when the staged
' barcode is not blank. LoadArticles must run before OK, because the click handler walks the
' collection it stores. The click handler accumulates article and barcode counts in two fields,
' and BuildSummary formats them. The main form's wait form reports progress during the import and
' is closed when the dialog appears and when the import ends.
Imports System.Text
Imports DevExpress.Xpo
Public Class frmImpNuoviArticoli
    Private baseDati As XPCollection(Of synoTro.xlsImp.impArticolo)
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Binds the grid to the same collection the import later iterates, and hides its gid column.
    ''' </summary>
    Friend Sub LoadArticles( _
                          ByVal baseDati As XPCollection(Of synoTro.xlsImp.impArticolo))


        Me.baseDati = baseDati
        ArticlesGrid.DataSource = baseDati
        With Me
            .Text = "Articoli da importare"
        End With
        ArticlesView.Columns("gid").Visible = False

    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object,
                               ByVal e As System.EventArgs) _
                              Handles OkButton.Click

        Dim objEn As synoTro.xlsImp.impArticolo
        Dim artObj As synoTro.dbInventario.articolo
        Dim barObj As synoTro.dbInventario.barcode
        Dim cnt As Integer
        Dim recCount As Integer
        Using sess As New Session()

            '-----------------------------------------------------
            Startup.GetMainForm().showWaitForm()
            Startup.GetMainForm().setWaitDescription("Inizializzazione database in corso")

            If sess.Connection.GetType.Name.ToUpper = "sqliteconnection".ToUpper Then
                sess.ExecuteNonQuery("PRAGMA journal_mode = DELETE;")
                sess.ExecuteNonQuery("PRAGMA synchronous = 0;")
                sess.ExecuteNonQuery("PRAGMA cache_size = 10000;")
            Else
                sess.ExecuteNonQuery("SET LOCK_TIMEOUT 10000")
                sess.ExecuteNonQuery("SET TRANSACTION ISOLATION LEVEL SNAPSHOT ; BEGIN TRANSACTION ;")
                ' With XACT_ABORT ON, a runtime error in a statement rolls back the whole open
                ' transaction.
                sess.ExecuteNonQuery("SET XACT_ABORT ON;")
            End If
            '-----------------------------------------------------

            '-----------------------------------------------------
            recCount = baseDati.Count
            cnt = 0
            '-----------------------------------------------------
            For Each objEn In baseDati
                '-----------------------------------------------------
                cnt += 1
                ' For example, the third of ten records shows "Importazione articolo 3 di 10".
                Startup.GetMainForm().setWaitDescription(String.Format("Importazione articolo {0} di {1}", cnt, recCount))
                '-----------------------------------------------------
                artObj = New synoTro.dbInventario.articolo(sess)
                With artObj
                    ' Each article gets a fresh Guid; the staged record's gid is not copied.
                    .gid = Guid.NewGuid
                    .idArticolo = objEn.idArticolo
                    .descrizione = objEn.descrizione
                    .esistenza = objEn.esistenza
                    .listino = objEn.listino
                    .dataCreazione = Date.Now
                    .dataUltimaModifica = Date.Now
                End With
                artObj.Save()
                numArtImportati += 1
                If Not String.IsNullOrWhiteSpace(objEn.barcode) Then
                    barObj = New synoTro.dbInventario.barcode(sess)
                    With barObj
                        .gid = Guid.NewGuid()
                        ' The barcode references the article object saved in the same session
                        ' rather than a key value.
                        .idArticolo = artObj
                        .codiceABarre = objEn.barcode
                        .dataCreazione = Date.Now
                        .dataUltimaModifica = Date.Now
                    End With
                    ' Only barcode saves are caught: the wait form closes so the error is visible,
                    ' then reopens, and the loop goes on to the next article. A failing article
                    ' save is not caught here.
                    Try
                        barObj.Save()
                        numBarcodeImportati += 1
                    Catch ex As Exception
                        Startup.GetMainForm().closeWaitForm()
                        Dim msg As String = "Impossibile aggiungere il barcode " & artObj.idArticolo & " - " & objEn.barcode & " all'articolo "
                        Dim errHandler As New clsErrorHandler("importaNuoviArticoli", ex, msg)
                        errHandler.handleError(True)
                        Startup.GetMainForm().showWaitForm()
                    End Try

                End If
            Next
            ' The transaction opened by hand on a database server is committed, or closing the
            ' session would roll the import back.
            If sess.Connection.GetType.Name.ToUpper <> "sqliteconnection".ToUpper Then
                sess.ExecuteNonQuery("IF @@TRANCOUNT > 0 COMMIT TRANSACTION ;")
            End If
            '-----------------------------------------------------
        End Using

        Startup.GetMainForm().closeWaitForm()
        ' Setting DialogResult closes the modal dialog and reports OK to its caller.
        Me.DialogResult = DialogResult.OK
        '-----------------------------------------------------

    End Sub
    ''' <summary>
    ''' With 5 articles and 3 barcodes, this gives a title line, "Articoli importati :5" and "Codici
    ''' a barre importati :3".
    ''' </summary>
    Friend Function BuildSummary() As String

        Dim sb As New StringBuilder("Report importazione guidata")
        sb.AppendLine()
        sb.AppendFormat("Articoli importati :{0}", numArtImportati).AppendLine()
        sb.Append("Codici a barre importati :" & numBarcodeImportati)
        Return sb.ToString

    End Function

    Dim numArtImportati As Integer = 0
    Dim numBarcodeImportati As Integer = 0

    Private Sub frmImpNuoviArticoli_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Closes the main form's wait form once this dialog is shown.
        Startup.GetMainForm().closeWaitForm()
    End Sub
End Class
