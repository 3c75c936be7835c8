''' <summary>
'''   importazione degli articoli da un file Excel
''' </summary>
Public NotInheritable Class ArticleImportForm
    ''' <summary>
    '''   path dell'excel che verrà analizzato
    ''' </summary>
    Private ReadOnly pathFileIn As String = String.Empty

    ''' <summary>
    '''   classe per il setup del tracciato xls
    ''' </summary>
    Private dl As DevExpress.Xpo.IDataLayer = Nothing

    Private listOfImportFieldNames As List(Of String)

    Private listOfExclFieldNames As List(Of String)

    Private xpCollMaps As DevExpress.Xpo.XPCollection(Of xlsImp.ColumnMap)

    Public Sub New(ByVal pathXlsRilevato As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Startup.GetMainForm().showWaitForm()
        Startup.GetMainForm().setWaitDescription("Cancella eventuali valori precedenti ... ...")
        '
        ' cancello i records che potrebbero essere rimasti indietro
        '
        Dim xcc As New DevExpress.Xpo.XPCollection(Of xlsImp.campiDaImportare)(Me.Session)
        ' Clears the fields, maps and articles left by an earlier run, so the lookup and the
        ' review list hold only this file's data.
        Me.Session.Delete(xcc)
        Me.Session.Save(xcc)

        Dim collmaps As New DevExpress.Xpo.XPCollection(Of xlsImp.ColumnMap)(Me.Session)
        Me.Session.Delete(collmaps)
        Me.Session.Save(collmaps)

        Dim xco As New DevExpress.Xpo.XPCollection(Of xlsImp.impArticolo)(Me.Session)
        Me.Session.Delete(xco)
        Me.Session.Save(xco)
        ' Physically removes the records just marked as deleted.
        Me.Session.PurgeDeletedObjects()


        '
        ' nome dell'oggetto
        '
        Me.pathFileIn = pathXlsRilevato
        '
        '
        '
        Me.drawContentOnSS() ' vedi sotto

        xpCollMaps = New DevExpress.Xpo.XPCollection(Of xlsImp.ColumnMap)(Me.Session)

    End Sub

    ''' <summary>
    ''' carica il file Excel
    ''' </summary>
    Private Sub drawContentOnSS()
        Try
            ' Loading raises DocumentLoaded, which writes the new field and map records. The
            ' cleanup above must run first, or it would remove them.
            Me.Spreadsheet.LoadDocument(Me.pathFileIn)
            Me.Spreadsheet.ActiveWorksheet.Columns.AutoFit(0, 20)
        Catch
            Startup.GetMainForm().closeWaitForm()
            DevExpress.XtraEditors.XtraMessageBox.Show("Impossibile caricare il file Excel.", "errore",
                                                       System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            ' Abort tells the caller that the file could not be opened.
            Me.DialogResult = Windows.Forms.DialogResult.Abort
        End Try
    End Sub

    ''' <summary>
    '''   quando l'utente apre in questa fase il file Excel
    '''   verifico i campi rilevati per completare
    '''   l'importazione
    ''' </summary>
    Private Sub spreadsheetControl1_DocumentLoaded(sender As Object, e As EventArgs) Handles Spreadsheet.DocumentLoaded
        ' Each header cell becomes one lookup entry, with indice set to its zero-based column. For
        ' example, headers "Cod", "Nome", "Prezzo" get indice 0, 1, 2.
        Dim colCount = Me.Spreadsheet.ActiveWorksheet.GetUsedRange.ColumnCount
        Dim firstRow As DevExpress.Spreadsheet.Row = Me.Spreadsheet.ActiveWorksheet.Rows(0)
        Me.listOfImportFieldNames = New List(Of String)
        For iCo = 0 To colCount - 1
            Me.listOfImportFieldNames.Add(firstRow(iCo).Value.ToString())
            Me.traceField(firstRow(iCo).Value.ToString(), iCo)
        Next
        Me.traceTargetField()
    End Sub

    ''' <summary>
    '''   salva nel DB il tracciato come rilevato del'excel
    ''' </summary>
    ''' <param name="descri">nome del campo dato dalla 1a riga</param>
    ''' <param name="indice">indice [0,1,2, ...]</param>
    Private Sub traceField(ByVal descri As String, ByVal indice As Integer)
        '
        Dim cField As New xlsImp.campiDaImportare(Me.Session)
        ' The header text is what the user picks in the lookup; indice is the value stored in the
        ' map.
        cField.descrizione = descri
        cField.indice = indice
        cField.Save()
        '
        Me.FieldCollection.Add(cField)


    End Sub

    ''' <summary>
    '''   prepara i campi di destinazione dell'importazione
    ''' </summary>
    Private Sub traceTargetField()
        '
        ' crea l'elenco dei campi di destinazione
        '
        Me.listOfExclFieldNames = New List(Of String)

        ' These five names must match the strings checked in the validation and looked up in the
        ' import loop.
        Dim listaColonne = New String() {"Codice",
                                              "Descrizione",
                                              "Listino",
                                              "Giacenza",
                                              "Barcode"}


        For Each colonna In listaColonne
            Dim m = New xlsImp.ColumnMap(Me.Session)
            Me.listOfExclFieldNames.Add(colonna)
            m.importaIn = colonna
            m.Save()
            Me.MapCollection.Add(m)
        Next
    End Sub

#Region "comandi"

    ''' <summary>
    '''   salva il tracciato inserito dall'user
    '''   crea la mappatura delle colonne Excel
    '''   importa gli articoli con i dati inseriti 
    '''   dall'utente
    ''' </summary>
    Private Sub btnSalvaImporta_Click(sender As Object, e As EventArgs) Handles ImportButton.Click
        ' The dialog offers only Yes and No, so any answer other than No means the user confirmed.
        If DevExpress.XtraEditors.XtraMessageBox.Show("Confermi la mappatura delle colonne e l'importazione degli articoli?",
                                                          "accordo sulla mappatura",
                                                          MessageBoxButtons.YesNo,
                                                          MessageBoxIcon.Question) <> Windows.Forms.DialogResult.No Then
            '
            ' analizza che il tracciato sia valido
            '
            For Each cm As xlsImp.ColumnMap In Me.MapCollection
                ' Only the code and description must be mapped. Price, stock and barcode may stay
                ' unmapped.
                If cm.da Is Nothing AndAlso (cm.importaIn = "Codice" Or cm.importaIn = "Descrizione") Then
                    '
                    '
                    '
                    DevExpress.XtraEditors.XtraMessageBox.Show("per completare l'importazione:" & vbCrLf &
                                                            "è necessario conoscere se la colonna del codice Excel e' " & vbCrLf &
                                                            "codice o la descrizione.", "tracciato importazione non completo",
                                                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            Next
            '
            ' importa finalmente gli articoli importando il file Excel
            '
            Startup.GetMainForm().showWaitForm()
            Startup.GetMainForm().setWaitDescription("Importa dal file Excel ... ...")
            '
            ' carica in generale ...
            '
            Dim maxRows = Me.Spreadsheet.ActiveWorksheet.GetUsedRange.RowCount
            '
            ' cerca valori di pertinenza di ListOfImportFieldNames
            '
            Dim curRow As DevExpress.Spreadsheet.Row
            Dim collArticoli = New DevExpress.Xpo.XPCollection(Of xlsImp.impArticolo)(Me.Session)
            ' The lookup by importaIn expects one map per name. The cleanup in the constructor
            ' leaves only the maps created for this file.
            Dim mapIDArticolo = Me.Session.FindObject(Of xlsImp.ColumnMap)(DevExpress.Data.Filtering.CriteriaOperator.Parse("importaIn=?", "Codice"))
            Dim mapDescrizione = Me.Session.FindObject(Of xlsImp.ColumnMap)(DevExpress.Data.Filtering.CriteriaOperator.Parse("importaIn=?", "Descrizione"))
            Dim mapPrezzo = Me.Session.FindObject(Of xlsImp.ColumnMap)(DevExpress.Data.Filtering.CriteriaOperator.Parse("importaIn=?", "Listino"))
            Dim mapConsistenza = Me.Session.FindObject(Of xlsImp.ColumnMap)(DevExpress.Data.Filtering.CriteriaOperator.Parse("importaIn=?", "Giacenza"))
            Dim mapBarcode = Me.Session.FindObject(Of xlsImp.ColumnMap)(DevExpress.Data.Filtering.CriteriaOperator.Parse("importaIn=?", "Barcode"))

            ' Row 0 holds the headers read in DocumentLoaded, so data starts at row 1. With 101
            ' used rows, rows 1 to 100 are read.
            For iRow = 1 To maxRows - 1
                ' Shows progress against the used row count, including the header row. For
                ' example, "riga: 1/101" is shown for 100 data rows.
                Startup.GetMainForm().setWaitDescription(String.Format("riga: {0}/{1}", iRow, maxRows))
                curRow = Me.Spreadsheet.ActiveWorksheet.Rows(iRow)

                If NativeLibraryLoader.CheckLicense() = NativeLibraryLoader.LicenseStatus.Valid Then
                Else
                    '
                    '
                    '
                    If iRow > 40 Then
                        DevExpress.XtraEditors.XtraMessageBox.Show("La versione di prova importa solo le prime 40 righe.", "limitazioni della versione trial",
                                                       System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                        Exit For
                    End If
                End If
                '
                ' crea e importa
                '
                Dim newArticolo = New xlsImp.impArticolo(Me.Session)
                Try
                    ' A row with an empty code is skipped and no article is saved for it. The
                    ' check at the top guarantees that the code and description maps both have a
                    ' column.
                    If String.IsNullOrWhiteSpace(curRow(mapIDArticolo.da.indice).Value.ToString()) Then
                        Continue For
                    Else
                        ' da.indice is the zero-based column chosen in the lookup, so it picks the
                        ' matching cell in this row. A number is taken as it is written, like the headers.
                        newArticolo.idArticolo = curRow(mapIDArticolo.da.indice).Value.ToString()
                        newArticolo.descrizione = curRow(mapDescrizione.da.indice).Value.ToString()
                    End If
                Catch exe As Exception
                    '
                    ' nessuna azione
                    '
                    Dim cEH = New clsErrorHandler("aggiornamento anagrafica xls", exe, "id/descr")
                End Try

                ' Price and stock are optional. When they are not mapped, they default to zero.
                If Not mapPrezzo Is Nothing AndAlso Not mapPrezzo.da Is Nothing Then
                    newArticolo.listino = curRow(mapPrezzo.da.indice).Value.NumericValue
                Else
                    newArticolo.listino = Decimal.Zero
                End If

                If Not mapConsistenza Is Nothing AndAlso Not mapConsistenza.da Is Nothing Then
                    newArticolo.esistenza = curRow(mapConsistenza.da.indice).Value.NumericValue
                Else
                    newArticolo.esistenza = Decimal.Zero
                End If

                If Not mapBarcode Is Nothing AndAlso Not mapBarcode.da Is Nothing Then
                    Try
                        ' A barcode typed as a number has no text value, so its numeric value is
                        ' turned into a string instead. An empty cell leaves the barcode empty.
                        If Not curRow(mapBarcode.da.indice).Value.IsNumeric Then
                            newArticolo.barcode = curRow(mapBarcode.da.indice).Value.TextValue
                        Else
                            newArticolo.barcode = curRow(mapBarcode.da.indice).Value.NumericValue.ToString()
                        End If
                    Catch exe As Exception
                        Dim cEH = New clsErrorHandler("aggiornamento anagrafica xls", exe, String.Format("barcode: '{0}' riga {1}", newArticolo.idArticolo, curRow.Index))
                        cEH.handleError(True)
                    End Try
                End If

                newArticolo.Save()
                collArticoli.Add(newArticolo)
            Next
            '
            ' mostra solo se ci sono articoli importati
            '
            If collArticoli.Count > 0 Then
                Dim singolo = New frmImpNuoviArticoli()
                Try
                    singolo.LoadArticles(collArticoli)
                    If singolo.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                        DevExpress.XtraEditors.XtraMessageBox.Show(singolo.BuildSummary(), "fine", MessageBoxButtons.OK, MessageBoxIcon.Information, DevExpress.Utils.DefaultBoolean.True)
                    End If
                Finally
                    singolo.Dispose()
                End Try
            End If

        End If
    End Sub


    ''' <summary>
    '''   chiude senza salvare
    ''' </summary>
    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

#End Region

    Private Sub ArticleImportForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Hides the wait panel opened in the constructor once the form is on screen.
        Startup.GetMainForm().closeWaitForm()
    End Sub
End Class
