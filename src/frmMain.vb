' This is the main window of an inventory application. The constructor runs a license check and
' stores the outcome in two flags; Load turns those flags into the home page subtitle. The tiles
' open the readings view, import articles, export readings or clear every reading. Both export
' paths group readings by article and sum their quantities, writing XML or XLSX depending on an
' edition comparison, and they report progress through the wait-form helpers. Child forms are
' created by reflection into an eleven-slot array, and each slot is released again when its form
' closes.
Imports System.Text
Imports norreMexErrorHandler
Imports DevExpress.Spreadsheet
Imports DevExpress.Xpo
Imports DevExpress.XtraEditors
Imports synoTro.dbInventario

Public Class frmMain

    ''' <summary>
    ''' Declaring the upper bound as 10 gives eleven slots (0 to 10), and both slot searches scan
    ''' all of them; a slot becomes Nothing again only through the FormClosed handler added in
    ''' openChildForm.
    ''' </summary>
    Private arrForm(10) As MainForm

    ''' <summary>
    ''' Load reads the two flags together: openOK is true only when the license check reports a
    ''' success status, and isSystemOK is false only when that check succeeded but IsLicenseValid
    ''' returned false.
    ''' </summary>
    Dim openOK As Boolean = False
    Dim isSystemOK As Boolean = True

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Startup.SetMainForm(Me)
        Dim l As CheckResult
        Try
            ' Any exception from building the client or verifying is caught and treated as
            ' Expired, so the window still opens, but in the unlicensed state.
            Dim mangler As New LicenseClient(NativeLibraryLoader.GetProductId(), NativeLibraryLoader.GetExtractedPath())
            l = mangler.VerifyLicense(20UI, 14UI, True, False)
        Catch
            l = CheckResult.Expired
            openOK = False
            isSystemOK = True
        End Try

        ' A non-success result leaves openOK false and isSystemOK true, which Load shows as the
        ' unlicensed subtitle.
        If (NativeLibraryLoader.IsSuccessStatus(l)) Then
            openOK = True
            If NativeLibraryLoader.IsLicenseValid() Then
                isSystemOK = True
            Else
                isSystemOK = False
            End If
        Else
            openOK = False
            isSystemOK = True
        End If
    End Sub

    Private Sub FrmMain_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Try
            ' Closes the splash screen once the window is visible; a failure is shown to the user
            ' only in legacy mode and is otherwise ignored.
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
        Catch ex As Exception
            If ConfigValues.IsLegacyModeEnabled() Then MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub FrmMain_Load() Handles MyBase.Load
        If (openOK) Then
            If Not isSystemOK Then
                ' siamo a meno di un mese dalla scadenza della Licenza Applicazione
                Dim data_scadenza As Date = NativeLibraryLoader.GetExpiryDate()
                ' DateDiff(Day, expiry, today) counts from the expiry date to today, so negating
                ' it gives the days remaining. For example, an expiry five days ahead gives -5,
                ' then 5, which selects the first suffix; 20 days selects the second; 30 or more
                ' adds no suffix; and a past expiry gives a negative number, which also counts as
                ' fewer than 10.
                Dim gg_mancano As Long = -DateDiff(DateInterval.Day, data_scadenza, Date.Today)


                Dim strAggiunta As [String] = [String].Empty
                If (gg_mancano < 10) Then
                    strAggiunta = " -> scade fra pochi giorni (%2)"
                ElseIf (gg_mancano < 30) Then
                    strAggiunta = " -> scade a breve (%2)"
                End If
                ' The chosen suffix text is placed into {2} exactly as written.
                HomePage.Subtitle = [String].Format("Sistema inventariale attivo con licenza/referenza: {0} - Scadenza: {1} {2}", NativeLibraryLoader.GetRegistrationName(), data_scadenza, strAggiunta)
            Else
                HomePage.Subtitle = [String].Format("Sistema inventariale attivo con licenza/referenza: {0} - Scadenza: {1}", NativeLibraryLoader.GetRegistrationName(), NativeLibraryLoader.GetExpiryDate())
            End If
        Else
            HomePage.Subtitle = "Sistema inventariale non licenziato"
        End If

        ' Appends the system date to whatever title the form already has when Load runs.
        Me.Text = Me.Text & " - data di sistema: " & VersionInfo.GetModifiedDate()
    End Sub

    Private Sub windowsUIView1_QueryControl(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.Views.QueryControlEventArgs) Handles View.QueryControl
        ' The document's tag decides which control is created when the view asks for one. An
        ' unknown tag is logged, and a TileMenuControl is created anyway, so the view always
        ' receives a control.
        Dim tagStr As String = e.Document.Tag.ToString()
        Select Case tagStr
            Case "lettura"
                e.Control = New TileMenuControl
            Case "elenco"
                e.Control = New LicenseStatusPanel
            Case Else
                Dim e1 As clsErrorHandler
                e1 = New clsErrorHandler("frmMain.windowsUIView1_QueryControl", Nothing, "Applicazione non prevista.")
                e1.Log = "Applicazione non prevista: " + e.Document.Tag.ToString()
                e1.handleError(True)
                e.Control = New TileMenuControl
        End Select

    End Sub

    Private Sub View_NavigatedTo(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.Views.WindowsUI.NavigationEventArgs) Handles View.NavigatedTo
        ' Every navigation to a document whose control implements IStatusRefreshable calls
        ' VisualizzaStato, so that view refreshes its state each time it is shown.
        If e IsNot Nothing AndAlso e.Document IsNot Nothing AndAlso e.Document.Control IsNot Nothing Then
            Dim refreshable As IStatusRefreshable = TryCast(e.Document.Control, IStatusRefreshable)
            If refreshable IsNot Nothing Then
                refreshable.VisualizzaStato()
            End If
        End If
    End Sub

    Private Sub Page_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Docking2010.ButtonEventArgs) Handles HomePage.ButtonClick
        ' Any button on the home page ends the application.
        Application.Exit()
    End Sub

    Private Sub ReadingsTile_Click(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.Views.WindowsUI.TileClickEventArgs) Handles ReadingsTile.Click
        View.ActivateDocument(ReadingsDocument)
    End Sub

    Private Sub OpenFileTile_Click(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.Views.WindowsUI.TileClickEventArgs) Handles OpenFileTile.Click
        ' The same edition comparison also picks XML over XLSX on export, so both tiles switch
        ' together.
        If ConfigValues.GetEdition() = ResourceStrings.GetString(1331783426) Then
            ' In the matching edition, DataLoader.ImportData handles the import and no file dialog
            ' is shown.
            DataLoader.ImportData()
            Return
        End If
        Using dlg As New OpenFileDialog()
            ' The filter offers only .xlsx files, and only one file can be chosen.
            dlg.Filter = ResourceStrings.GetString(1331776896) & "|*.xlsx"
            dlg.FileName = String.Empty
            dlg.Multiselect = False
            If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Using frmImport As New ArticleImportForm(dlg.FileName)
                    ' Abort means the file could not be loaded; the form is not shown.
                    If frmImport.DialogResult <> Windows.Forms.DialogResult.Abort Then frmImport.ShowDialog(Me)
                End Using
            End If
        End Using
    End Sub

    Private Sub ExportTile_Click(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking2010.Views.WindowsUI.TileClickEventArgs) Handles ExportTile.Click
        ' The options dialog supplies the target file name; the export runs only when the dialog
        ' returns OK.
        Using frmOpzioni As New frmOpzioniEsportazione()
            If frmOpzioni.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Try
                    If ConfigValues.GetEdition() = ResourceStrings.GetString(1331783426) Then
                        ExportXML(frmOpzioni.fileName)
                    Else
                        ExportXLSX(frmOpzioni.fileName)
                    End If
                Catch ex As Exception
                    ' A failed export (file not writable, query error) closes the wait form first
                    ' and is reported.
                    Startup.GetMainForm().closeWaitForm()
                    Dim errHandler As New clsErrorHandler("frmMain.ExportTile_Click", ex)
                    errHandler.handleError(True)
                End Try
                ' This also runs after the catch has already closed the wait form; closeWaitForm
                ' swallows its own exceptions, so the second call does not throw.
                Startup.GetMainForm().closeWaitForm()
            End If
        End Using
    End Sub

    Private Sub svuotaLetture_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Docking2010.Views.WindowsUI.TileClickEventArgs) Handles ClearReadingsTile.Click

        ' Deletion happens only when the user answers Yes.
        Dim r As DialogResult = XtraMessageBox.Show("Sei sicuro di voler cancellare le letture?", "Svuota letture", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If (r = Windows.Forms.DialogResult.Yes) Then
            ' A fresh XPO session loads every lettura into the collection, which is deleted as a
            ' whole and then saved through the same session.
            Using s = New Session
                Using col = New XPCollection(Of lettura)(s)
                    s.Delete(col)
                    s.Save(col)
                End Using
            End Using
        End If

    End Sub


    ''' <summary>
    ''' Writes a YEXP root holding one YLET element per distinct article, each with the article's
    ''' gid, its code and the summed quantity. The wait form is opened here but is closed by the
    ''' caller.
    ''' </summary>
    Private Sub ExportXML(ByVal strNomeFile As String)

        Startup.GetMainForm().showWaitForm()
        Startup.GetMainForm().setWaitCaption("Esportazione in corso...")

        Using wri = New Xml.XmlTextWriter(strNomeFile, Encoding.UTF8)

            wri.WriteStartDocument()
            wri.Formatting = Xml.Formatting.Indented

            Using s = New Session()
                Using col = New XPCollection(Of lettura)(s)

                    ' Readings are grouped by their idArticolo object and their qta values are
                    ' summed. For example, two readings of the same article with quantities 3 and
                    ' 2 produce one entry with a quantity of 5.
                    Dim query = From lettura In col
                                Group lettura By article = lettura.idArticolo Into Group
                                Select article, quantita = Group.Sum(Function(lettura) lettura.qta)

                    Dim cont = 0
                    ' Count enumerates the grouped query once before the loop, and the loop
                    ' enumerates it again.
                    Dim tot = query.Count()

                    wri.WriteStartElement("YEXP")
                    For Each letturaQuery In query
                        ' cont starts at 0, so the progress text adds 1 to show positions from 1
                        ' to tot.
                        Startup.GetMainForm().setWaitDescription("Elaborazione articolo " + (cont + 1).ToString() + " di " + tot.ToString())
                        wri.WriteStartElement("YLET")
                        XmlWriterHelper.WriteElement(wri, "YLETID", letturaQuery.article.gid)
                        XmlWriterHelper.WriteElement(wri, "YLETCOD_ART", letturaQuery.article.idArticolo)
                        XmlWriterHelper.WriteElement(wri, "YLETQTA", letturaQuery.quantita)
                        wri.WriteEndElement()
                        cont += 1
                    Next
                    wri.WriteEndElement()

                End Using
            End Using
            wri.WriteEndDocument()

        End Using
    End Sub

    ''' <summary>
    ''' Writes a header in row 0 with code, description and quantity columns, then one row per
    ''' article starting at row 1. The wait form is opened here but is closed by the caller.
    ''' </summary>
    Private Sub ExportXLSX(ByVal strNomeFile As String)

        Startup.GetMainForm().showWaitForm()
        Startup.GetMainForm().setWaitCaption("Esportazione in corso...")

        Using book As DevExpress.Spreadsheet.Workbook = New DevExpress.Spreadsheet.Workbook()
            Dim sheet As DevExpress.Spreadsheet.Worksheet = book.Worksheets(0)
            sheet.Cells(0, 0).SetValue("Codice articolo")
            sheet.Cells(0, 1).SetValue("Descrizione articolo")
            sheet.Cells(0, 2).SetValue("Quantita")


            Using s = New Session()
                Using col = New XPCollection(Of lettura)(s)

                    Dim query = From lettura In col
                                Group lettura By article = lettura.idArticolo Into Group
                                Select article, quantita = Group.Sum(Function(lettura) lettura.qta)

                    ' cont starts at 1 because it serves both as the data row index below the
                    ' header and as the 1-based progress number.
                    Dim cont = 1
                    Dim tot = query.Count()
                    For Each letturaQuery In query
                        Startup.GetMainForm().setWaitDescription("Elaborazione articolo " + cont.ToString() + " di " + tot.ToString())
                        sheet.Cells(cont, 0).SetValue(letturaQuery.article.idArticolo)
                        sheet.Cells(cont, 1).SetValue(letturaQuery.article.descrizione)
                        sheet.Cells(cont, 2).SetValue(letturaQuery.quantita)
                        cont += 1
                    Next

                End Using
            End Using

            ' The workbook is saved only after the session has been disposed and every row has
            ' been written.
            book.SaveDocument(strNomeFile)
        End Using
    End Sub

    Friend Sub showWaitForm()
        ' The wait form is shown over this window; showWaitFormFor does the same over a given
        ' form.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me,
                        GetType(WaitForm1), True, True, False)
    End Sub

    Friend Sub showWaitFormFor(ByVal form As System.Windows.Forms.Form)
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(form,
                        GetType(WaitForm1), True, True, False)
    End Sub

    Friend Sub closeWaitForm()
        Try
            ' Errors are ignored so that callers can close the wait form whether or not one is
            ' currently showing.
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
        Catch
        End Try
    End Sub

    Friend Sub setWaitCaption(ByVal caption As String)
        Try
            ' Errors from updating the caption or description are swallowed, so progress updates
            ' never interrupt an export.
            DevExpress.XtraSplashScreen.SplashScreenManager.Default.SetWaitFormCaption(caption)
        Catch
        End Try
    End Sub

    Friend Sub setWaitDescription(ByVal description As String)
        Try
            DevExpress.XtraSplashScreen.SplashScreenManager.Default.SetWaitFormDescription(description)
        Catch
        End Try
    End Sub

    Private Function GetSlotLiberoMaschera() As Integer
        ' Returns the first empty index from 0 to 10, or -1 when all eleven slots hold a form.
        For i = 0 To 10
            If arrForm(i) Is Nothing Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Restituisce la posizione slot della form aperta
    ''' </summary>
    Private Function GetIsMasckAlredyOpen(ByVal frmName As String) As Integer
        ' Matches on the form's Name and returns the first slot found, or -1.
        For i = 0 To 10
            If arrForm(i) IsNot Nothing AndAlso arrForm(i).Name = frmName Then
                Return i
            End If
        Next
        Return -1
    End Function

    Friend Sub openChildForm(ByVal frmName As String)
        ' A form that is already open is restored if minimized and brought to the front instead of
        ' being created a second time.
        Dim slot As Integer = GetIsMasckAlredyOpen(frmName)
        If slot >= 0 Then
            Dim objfrm As MainForm
            objfrm = arrForm(slot)

            If objfrm.WindowState = FormWindowState.Minimized Then objfrm.WindowState = FormWindowState.Normal
            objfrm.Activate()
            objfrm = Nothing
        Else
            Dim slotLibero As Integer
            slotLibero = GetSlotLiberoMaschera()
            If slotLibero < 0 Then
                ' When all eleven slots are in use, the user is warned and no form is created.
                XtraMessageBox.Show("Limite di mascherzine raggiunto", "Applicazione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                Try
                    ' The type is looked up as "synoTro." plus the trimmed name in the executing
                    ' assembly and must derive from MainForm.
                    arrForm(slotLibero) = CType(CreateInstance("synoTro." & frmName.Trim), MainForm)
                    ' On close, the handler reads the slot stored in the form itself, disposes the
                    ' form and sets that slot back to Nothing so the slot can be reused.
                    AddHandler arrForm(slotLibero).FormClosed,
                        Sub(closedSender As Object, closedArgs As System.Windows.Forms.FormClosedEventArgs)
                            Dim frmChiuso As MainForm = CType(closedSender, MainForm)
                            '-- svuoto memoria
                            arrForm(frmChiuso.GetSlotIndex()).Dispose()
                            arrForm(frmChiuso.GetSlotIndex()) = Nothing
                        End Sub
                    ' The slot index is stored after the handler is attached but before Show, so
                    ' the form knows its slot before it can ever close.
                    arrForm(slotLibero).SetSlotIndex(slotLibero)
                    arrForm(slotLibero).Show()

                Catch ex As Exception
                    Dim e As clsErrorHandler
                    e = New clsErrorHandler("frmMain.apri", ex)
                    e.Log = "Impossibile aprire la mascherina: " + frmName
                    e.handleError(True)
                End Try

                ' If creation failed, the slot may hold Nothing; Activate then throws, and the
                ' empty Catch ignores that error after the error handler has already reported the
                ' failure.
                Try
                    arrForm(slotLibero).Activate()
                Catch
                End Try
            End If
        End If
    End Sub

    Private Function CreateInstance(ByVal name As String) As Object
        ' GetType returns Nothing for a name it cannot find. Activator.CreateInstance then throws
        ' an ArgumentNullException, which this method does not catch, so it reaches the catch in
        ' openChildForm.
        Dim aType As Type = Reflection.Assembly.GetExecutingAssembly().GetType(name.Trim())
        Dim aControl As Object = Nothing
        Try
            aControl = Activator.CreateInstance(aType)
        Catch ex As System.Reflection.TargetInvocationException
            Dim err As New clsErrorHandler("frmMain.CreateInstante", ex)
            err.handleError(True)
        End Try

        Return aControl
    End Function
End Class
