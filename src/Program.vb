Imports System.IO
Imports DevExpress.XtraEditors

''' <summary>Programma InventarioFacile Main</summary>
Public NotInheritable Class Startup
    ''' <summary>
    ''' Stays Nothing until SetMainForm is called; Main never assigns it.
    ''' </summary>
    Private Shared base_frmMain As frmMain

    ''' <summary>Processo Di Avvio Applicazione InventarioFacile (ambiente Vb.Net)</summary>
    <STAThread()>
    Public Shared Sub Main()
        ' Handle the UI exceptions by using this code, otherwise the below generic handler will be called.
        AddHandler Application.ThreadException, New System.Threading.ThreadExceptionEventHandler(AddressOf Handle_ThreadException)

        ' Must run before any window is created, otherwise it throws. CatchException sends
        ' UI-thread errors to Handle_ThreadException instead of the domain handler.
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)

        ' Handle the exceptions in all threads
        AddHandler AppDomain.CurrentDomain.UnhandledException, New UnhandledExceptionEventHandler(AddressOf Handle_CurrentDomain_UnhandledException)

        ' A failure while setting up skins or the splash is reported but does not stop startup;
        ' RunClassicStartup still runs.
        Try
            InitSkins()
        Catch ex As Exception
            Dim myForm = New clsErrorHandler(ResourceStrings.jw(1331782763), ex, ResourceStrings.jw(1331782795))
            myForm.handleError(True)
        End Try

        Try
            ''routine di avvio classica
            RunClassicStartup()
        Catch ex As Exception
            Dim myForm = New clsErrorHandler(ResourceStrings.jw(1331782943), ex)
            myForm.handleError(True)
        Finally
            ' The splash may never have been shown, or may already be closed, so any error from
            ' closing it is ignored and Main can end.
            Try
                DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
            Catch ex As Exception

            End Try
        End Try
    End Sub

    ''' <summary>Impostazioni grafiche iniziali e visualizzazione dello splash.</summary>
    Private Shared Sub InitSkins()
        ' Runs before any form or the splash is created, so every window picks up the DPI setting.
        DevExpress.XtraEditors.WindowsFormsSettings.SetDPIAware()

        ' Inizializzare il gestore stili e abilitare Skin, Palette e Menu LookAndFeel se supportati
        DevExpress.UserSkins.BonusSkins.Register()
        DevExpress.Skins.SkinManager.EnableFormSkins()

        ' Impostare lo skin dell'applicazione dalla configurazione (registro di sistema)
        DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(ResourceStrings.jw(1331782991))

        ' Configurazione scorrimento per l'utilizzo con i prodotti DevExpress versione 13.2
        DevExpress.XtraEditors.WindowsFormsSettings.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.True
        DevExpress.XtraEditors.WindowsFormsSettings.ScrollUIMode = DevExpress.XtraEditors.ScrollUIMode.Touch

        ' The first value is the point size for both default fonts, the second is the touch scale
        ' factor.
        Dim normalFontDimensions As Single = ConfigValues.GetFontSize()
        Dim scaleFactor As Single = Convert.ToSingle(ConfigValues.GetTouchScale())
        DevExpress.XtraEditors.WindowsFormsSettings.DefaultFont = New Drawing.Font(ResourceStrings.jw(1331783037), normalFontDimensions)
        DevExpress.XtraEditors.WindowsFormsSettings.DefaultMenuFont = New Drawing.Font(ResourceStrings.jw(1331783037), normalFontDimensions)
        DevExpress.XtraEditors.WindowsFormsSettings.TouchScaleFactor = scaleFactor

        ' Both calls must come before the splash below, because SetCompatibleTextRenderingDefault
        ' throws once a window exists.
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)

        ''--------------------------------------------------
        ''Codice minimo di partenza effettivo del programma
        ''--------------------------------------------------
        Try
            ' If the splash fails it is skipped and startup goes on without it.
            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(SplashScreen1), True, True)
            DevExpress.XtraSplashScreen.SplashScreenManager.Default.SendCommand(SplashScreen1.SplashCommand.updateStatus, ResourceStrings.jw(1331783022))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>Parte piu consistente del processo di avvio (post Splash) comprendente le classiche istruzioni.</summary>
    Private Shared Sub RunClassicStartup()
        Dim sstr As String = AppPaths.GetConnectionString()

        'nota note le configurazioni del DB conviene farlo aprire in automatico se non esiste
        'logica step 1=verificare se esiste il DB (se non esiste lo creo)
        Try
            ' False means the error has already been shown, and Application.Exit may have been
            ' called, so the main window is not opened.
            If Not verificaCreaDB(sstr) Then Return
            ' The schema was already built with DatabaseAndSchema. The shared layer uses None so
            ' later sessions never change it. Clearing Session makes the default session be
            ' rebuilt on this layer.
            DevExpress.Xpo.XpoDefault.DataLayer = DevExpress.Xpo.XpoDefault.GetDataLayer(sstr, DevExpress.Xpo.DB.AutoCreateOption.None)
            DevExpress.Xpo.XpoDefault.Session = Nothing
        Catch ex As Exception
            Dim myFormq = New clsErrorHandler(ResourceStrings.jw(1331783046), ex)
            myFormq.handleError(True)
        End Try

        ' Also reached when the block above threw and was reported; only a False from
        ' verificaCreaDB returns early. It must come before frmMain, since it sets the path that
        ' the licence calls use.
        NativeLibraryLoader.InitializeNative()
        Application.Run(New frmMain())
    End Sub

    ''' <summary>Verifica l'esistenza del DB specificato ed eventualmente crea la struttura</summary>
    ''' <returns>True/False Se tutto ok</returns>
    Private Shared Function verificaCreaDB(sstr As String) As Boolean
        Try
            operazioneVerificaCreazione(sstr)
        Catch ex As DevExpress.Xpo.DB.Exceptions.UnableToOpenDatabaseException
            If ex.InnerException.GetType Is GetType(InvalidOperationException) Then
                'mancherebbe il tipo di provider
                XtraMessageBox.Show(ResourceStrings.jw(1331783132), ResourceStrings.jw(1331782368), MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' If the process cannot be started, an information box is shown instead; the exit
                ' follows either way.
                Try
                    Process.Start(ResourceStrings.jw(1331782412))
                Catch ex2 As Exception
                    XtraMessageBox.Show(ResourceStrings.jw(1331782523), ResourceStrings.jw(1331781681), MessageBoxButtons.OK, MessageBoxIcon.Information, DevExpress.Utils.DefaultBoolean.True)
                End Try
                ' No message loop is running yet, so it is the False return that actually stops
                ' RunClassicStartup.
                Application.Exit()
                Return False
            End If
            ' Any other reason (a bad path, no rights) is reported and stops the start.
            Dim openError = New clsErrorHandler(ResourceStrings.jw(1331781717), ex)
            openError.handleError(True)
            Return False
        Catch ex As Exception
            Dim myForm = New clsErrorHandler(ResourceStrings.jw(1331781717), ex)
            myForm.handleError(True)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>Gestione effettiva del sistema</summary>
    ''' <param name="stringConnection">Stringa Di connessione</param>
    Private Shared Sub operazioneVerificaCreazione(stringConnection As String)
        If Not Directory.Exists(AppPaths.GetDataFolder()) Then
            Directory.CreateDirectory(AppPaths.GetDataFolder())
        End If
        ' DatabaseAndSchema lets XPO create the database and any missing tables. UpdateSchema
        ' covers every persistent class in the assembly that holds articolo, and
        ' CreateObjectTypeRecords adds their type rows.
        ' This layer and session are used only for the update; both are disposed before the
        ' shared layer is built.
        Using myDataLayer As DevExpress.Xpo.IDataLayer = DevExpress.Xpo.XpoDefault.GetDataLayer(stringConnection, DevExpress.Xpo.DB.AutoCreateOption.DatabaseAndSchema)
        Using myUow As DevExpress.Xpo.Session = New DevExpress.Xpo.Session(myDataLayer)
            Debug.Print("creazione database iniziata")
            myUow.UpdateSchema(GetType(synoTro.dbInventario.articolo).Assembly)
            myUow.CreateObjectTypeRecords()
            Debug.Print("creazione database terminata")
        End Using
        End Using
    End Sub

    Public Shared Function GetMainForm() As frmMain
        Return base_frmMain
    End Function

    Public Shared Sub SetMainForm(ByVal frmMain As frmMain)
        base_frmMain = frmMain
    End Sub

    ''' <summary>Esegue le istruzioni di manutenzione sul database ignorando gli errori.</summary>
    Private Shared Sub ExecuteMaintenanceQueries()
        ' The parameterless Session works against XpoDefault.DataLayer. Each statement fails on
        ' its own, so the second runs even if the first throws.
        Using session As DevExpress.Xpo.Session = New DevExpress.Xpo.Session()
            Try
                session.ExecuteNonQuery(ResourceStrings.jw(1331781736))
            Catch ex As Exception

            End Try
            Try
                session.ExecuteNonQuery(ResourceStrings.jw(1331781798))
            Catch ex As Exception

            End Try
        End Using
    End Sub

    ''' <summary>Gestione evento su thread exception.</summary>
    Private Shared Sub Handle_ThreadException(sender As Object, e As Threading.ThreadExceptionEventArgs)
        ' Stays Cancel if the error form throws before returning.
        Dim result As DialogResult = DialogResult.Cancel
        Try
            ' False = reutilizzo form per mostrare successivi errori
            Dim myForm = New clsErrorHandler(ResourceStrings.jw(1331781859), e.Exception)
            ' Only Abort ends the application; any other answer keeps it running.
            result = CType(myForm.handleError(False), DialogResult)
        Catch
            ' If the error form itself fails, a fallback box is shown and the application exits
            ' whatever button is pressed, because Exit sits in Finally.
            Try
                result = XtraMessageBox.Show(ResourceStrings.jw(1331781890), ResourceStrings.jw(1331781959), MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Stop)
            Finally
                ' Exit the application.
                Application.[Exit]()
            End Try
            ' Exit the program if the user clicks Abort.
        End Try
        If result = DialogResult.Abort Then
            Application.[Exit]()
        End If
    End Sub

    ''' <summary>Gestione evento di errore unhandled current domain</summary>
    Private Shared Sub Handle_CurrentDomain_UnhandledException(sender As Object, e As UnhandledExceptionEventArgs)
        Try
            ' If ExceptionObject is not an Exception, the cast throws and the fallback message is
            ' shown.
            Dim myForm = New clsErrorHandler(ResourceStrings.jw(1331781859), CType(e.ExceptionObject, Exception))
            myForm.handleError(False)
        Catch
            Try
                XtraMessageBox.Show(ResourceStrings.jw(1331781986), ResourceStrings.jw(1331782086), MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Finally
                Application.[Exit]()
            End Try
        End Try
    End Sub

End Class
