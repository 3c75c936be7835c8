' Shows the license state in a panel and offers buttons to activate, update or refresh the
' license. VisualizzaStato calls InitLicenza, which builds a LicenseClient from
' NativeLibraryLoader values, verifies the license and stores the outcome in _isValid, _letta,
' _dataScadenza and _giorni. The label text is then picked from those fields. ApriLicenza reads
' _isValid as left by the latest VisualizzaStato call, so before the first call it sees the
' default False. The other button handlers each create their own LicenseClient and report server
' results or connection failures through message boxes.
Imports DevExpress.XtraEditors

Public NotInheritable Class LicenseStatusPanel
    Implements IStatusRefreshable

    ''' <summary>
    ''' These defaults hold only until InitLicenza runs, because every path through it sets both
    ''' flags before VisualizzaStato reads them.
    ''' </summary>
    Private _isValid As Boolean = False, _letta As Boolean = True
    ''' <summary>
    ''' Set only when the license check succeeds and IsLicenseValid is False. Otherwise they keep
    ''' earlier values, which the label uses only in that same case.
    ''' </summary>
    Private _dataScadenza As Date
    Private _giorni As Long
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub

    ''' <summary>
    ''' There are three outcomes: not valid, valid with _letta True, or valid with a release date
    ''' and day count.
    ''' </summary>
    Public Sub VisualizzaStato() Implements IStatusRefreshable.VisualizzaStato
        InitLicenza()
        If _isValid = False Then
            LabelControl1.Text = "Stato della Licenza: INVALIDA'; contattare la GARNETIA s.a.s per richiedere una licenza valida del prodotto InventarioFacile"
        Else
            If _letta = True Then
                LabelControl1.Text = "Stato della Licenza: Letta.; contattare la GARNETIA s.a.s per una licenza aggiornata del presente prodotto InventarioFacile"
            Else
                LabelControl1.Text = $"Licenza valida. Verra' rilasciata una nuova licenza (secondo normativa) in data: {_dataScadenza:dd/MM/yyyy} mancano {_giorni} giorni"
            End If
        End If
    End Sub

    ''' <summary>
    ''' A new client is built and queried on every call, so each refresh checks the license again
    ''' instead of reusing earlier results.
    ''' </summary>
    Private Sub InitLicenza()
        Dim lic As CheckResult
        Try
            Dim m As New LicenseClient(NativeLibraryLoader.GetProductId(), NativeLibraryLoader.GetExtractedPath())
            lic = m.VerifyLicense(20, 14, True, False)
        Catch
            lic = CheckResult.INVALIDA
            _isValid = False
            _letta = True
        End Try
        If NativeLibraryLoader.IsSuccessStatus(lic) Then
            _isValid = True
            If (NativeLibraryLoader.IsLicenseValid()) Then
                _letta = True
            Else
                _letta = False
                _dataScadenza = NativeLibraryLoader.GetExpiryDate()
                ' DateDiff returns Today minus the expiry in days, so negating gives the days
                ' left. An expiry ten days ahead makes DateDiff return -10, which becomes 10 here,
                ' and a past expiry gives a negative count.
                _giorni = -DateDiff(DateInterval.Day, _dataScadenza, Today)
            End If
        Else
            _isValid = False
            _letta = True
        End If
    End Sub


    ''' <summary>
    ''' ho premuto il bottone Attivazione
    ''' con licenza valida mostra il messaggio, altrimenti apre l'attivazione della licenza
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub ApriLicenza(sender As Object, e As EventArgs) Handles SimpleButton2.Click

        ' Uses the flag from the last refresh; clicking the button does not run a new
        ' verification.
        If _isValid = True Then
            'Messaggio di errore
            DevExpress.XtraEditors.XtraMessageBox.Show("La licenza non è più valida, digita il Serial Number ricevuto dalla GARNETIA, posizionato nella Casella di Testo della Videata: " _
            & SimpleButton3.Text, "Errore Licenza", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The activation form opens modally and is disposed on close, and the label is not
            ' refreshed afterwards here.
            Using frm As New synoTro.frmAttivaLicenza
                frm.ShowDialog()
            End Using

        End If
    End Sub

    Private Sub Aprisito(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Process.Start("https://www.assistenza-licenze.example")
    End Sub

    Private Sub ContattaGarnetia(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim lic As CheckResult
        Try
            Dim m As New LicenseClient(NativeLibraryLoader.GetProductId(), NativeLibraryLoader.GetExtractedPath())
            ' Only MachineIdCambiato, Attivata and NoInternet get their own messages; every other
            ' result falls through to the generic branch.
            lic = m.VerificaAggiornamenti()
            If lic = CheckResult.MachineIdCambiato Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Macchina non autorizzata" + vbNewLine + "Digita a questa postazione il primo serial number ricevuto dalla GARNETIA" _
                         & vbNewLine & " posto nella casella di testo della Videata" & SimpleButton4.Text, "Errore Licenza", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf lic = CheckResult.Attivata Then
                MessageBox.Show("Per procedere alla richiesta di aggiornamento del client InventarioFacile" + vbNewLine _
                                & "Attendi il ricevimento per mail e telefonicamente della comunicazione del rilascio, " + vbNewLine _
                                 & " e tramite questo programma, posiziona nella casella testo della videata, " + vbNewLine _
                                & " il codice alfanumerico generato e premi VERIFICA", "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf lic = CheckResult.NoInternet Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Controlla che sia presente una connessione a internet" + vbNewLine &
                                                           "riprova e se il problema persiste contatta la GARNETIA",
                                                           "Errore Licenza", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                ' Shows the enum's integer value so the unexpected result can be identified.
                DevExpress.XtraEditors.XtraMessageBox.Show("Errore Generico Genera mail errore",
                                                           "Errore Licenza, codice: " & CStr(CInt(lic)), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Impossibile collegarsi al Server",
                                                           "Errore Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub VerificaAttivaBloccoSistema(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Try
            Dim m As New LicenseClient(NativeLibraryLoader.GetProductId(), NativeLibraryLoader.GetExtractedPath())
            ' Nothing is shown when this succeeds; only an exception produces a message.
            m.AggiornaBloccoConInternet(False)
        Catch
            DevExpress.XtraEditors.XtraMessageBox.Show("Impossibile collegarsi al Server",
                                                           "Errore Server", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

End Class
