Imports System.Drawing
Imports System.Reflection
Imports System.Threading
Imports DevExpress.XtraEditors
Imports Microsoft.Win32
Imports norreMexErrorHandler
Imports synoTro

Public Class LicenceAndSettingsTests
    Inherits ProgramTest

    ''' <summary>
    ''' This is the full status text the licence panel shows in these tests, and it is compared
    ''' whole.
    ''' </summary>
    Private Const InvalidText As String = "Stato della Licenza: INVALIDA'; contattare la GARNETIA s.a.s per richiedere una licenza valida del prodotto InventarioFacile"

    ''' <summary>The main window shown, as the start shows it.</summary>
    Private Function ShowMain() As frmMain
        Dim main As frmMain = NewMainForm()
        main.Show()
        Return main
    End Function

    ''' <summary>Clicks a tile of the home page's tile menu.</summary>
    Private Shared Sub ClickHomeTile(ByVal main As frmMain, ByVal pick As Func(Of TileMenuControl, TileItem))
        ' The home page's tiles are drawn as Buttons whose Tag is the TileItem. The pick chooses
        ' the item, and Single finds the one button carrying it.
        Dim menu As TileMenuControl = CType(main.HomeDocument.Control, TileMenuControl)
        menu.TileControl2.Controls.OfType(Of Button)().Single(Function(b) b.Tag Is pick(menu)).PerformClick()
    End Sub

    ''' <summary>Home → Utenti: the licence panel, as the user reaches it.</summary>
    Private Shared Function OpenLicencePanel(ByVal main As frmMain) As LicenseStatusPanel
        ClickHomeTile(main, Function(m) m.tiUtenti)
        ' After tiUtenti the readings document holds the licence panel. The cast fails if any
        ' other control is there.
        Return CType(main.ReadingsDocument.Control, LicenseStatusPanel)
    End Function

    <Fact>
    Public Sub LicencePanelShowsTheInvalidLicenceAndTheUnreachableServer()
        Dim panel As LicenseStatusPanel = OpenLicencePanel(ShowMain())
        Assert.Equal(InvalidText, panel.LabelControl1.Text)
        ' One box is queued for each of the two buttons, each answered OK. Messages keeps them in
        ' click order.
        Ui.Answer(DialogResult.OK)
        Ui.Answer(DialogResult.OK)

        ' PerformClick runs the handler at once, so each box opens in its own modal loop and is
        ' answered there.
        panel.SimpleButton3.PerformClick()
        panel.SimpleButton4.PerformClick()

        Assert.StartsWith("Controlla che sia presente una connessione a internet", Ui.Messages(0))
        Assert.Equal("Impossibile collegarsi al Server", Ui.Messages(1))
    End Sub

    <Fact>
    Public Sub ActivationRefusesABlankAndAnyOtherSerial()
        Dim panel As LicenseStatusPanel = OpenLicencePanel(ShowMain())
        Dim plainText As String = Nothing, report As String = Nothing, dialog As frmAttivaLicenza = Nothing
        ' One step drives the whole activation dialog: a blank serial, then a wrong one, then
        ' Cancel. The boxes these clicks open are answered by the steps queued after this one,
        ' from inside the nested modal loops.
        Ui.WhenShown(Of frmAttivaLicenza)(
            Sub(f)
                dialog = f
                ' Three spaces count as no serial, which opens the plain MessageBox asking for
                ' one.
                f.LicenseKeyEdit.Text = "   "
                f.ActivateButton.PerformClick()
                ' A serial that is not accepted goes to the error report form, which must name the
                ' form and handler and contain the serial typed.
                f.LicenseKeyEdit.Text = "ABCD-1234-EFGH"
                f.ActivateButton.PerformClick()
                f.CancelButton.PerformClick()
            End Sub)
        ' MessageBox.Show: under Mono a Form of its own (MessageBox+MessageBoxForm, text in its
        ' msgbox_text field), found in Application.OpenForms by its type name.
        Ui.WhenShown(Of Form)(Sub(box)
                                  ' The box text is taken by reflection from its non-public
                                  ' msgbox_text field.
                                  plainText = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                  box.DialogResult = DialogResult.OK
                              End Sub, Function(x) x.GetType().Name = "MessageBoxForm")
        Ui.WhenShown(Of ErrorReportForm)(Sub(box)
                                             report = box.Controls("reportBox").Text
                                             box.DialogResult = DialogResult.Ignore
                                         End Sub)

        panel.SimpleButton2.PerformClick()

        Assert.True(Ui.Done)
        Assert.Equal("Inserisci il numero seriale ricevuto via email da Alfa Software.", plainText)
        Assert.StartsWith("frmAttivaLicenza, cmdSave_Click.", report)
        Assert.Contains("ABCD-1234-EFGH", report)
        ' No XtraMessageBox was answered: both messages came through MessageBox and the error
        ' report.
        Assert.Empty(Ui.Messages)
        ' Cancel leaves the dialog with DialogResult.Cancel, since no activation succeeded.
        Assert.Equal(DialogResult.Cancel, dialog.DialogResult)
    End Sub

    <Fact>
    Public Sub SettingsAreStoredUnderTheirOwnKeysAndShownAgain()
        Dim main As frmMain = ShowMain()
        ' tiSoftwareUpdates opens frmSettings, which is found among the open forms rather than in
        ' a document.
        ClickHomeTile(main, Function(m) m.tiSoftwareUpdates)
        Dim f As frmSettings = Application.OpenForms.OfType(Of frmSettings)().Single()
        ' As the registry checks below show, a font size of 25 is stored as 18 and a touch scale
        ' of 7 is stored as 3.5.
        f.FontSizeTrackBar.EditValue = 25
        f.TouchScaleTrackBar.EditValue = 7
        f.LayoutTypeRadio.EditValue = "bande"
        f.EditionRadio.EditValue = "display"
        f.SaveButton.PerformClick()

        Assert.True(f.IsDisposed)
        ' The font size, scale and edition are kept under the value names ConnectionLimit,
        ' RetryInterval and ProxyHost, and the layout under the frmLetture subkey. CStr(3.5D)
        ' matches the text in the current culture.
        Using k As RegistryKey = Registry.CurrentUser.OpenSubKey(cKey.SYS_SETTINGS)
            Assert.Equal("18", k.GetValue("ConnectionLimit"))
            Assert.Equal(CStr(3.5D), k.GetValue("RetryInterval"))
            Assert.Equal("display", k.GetValue("ProxyHost"))
            Assert.Equal("bande", k.OpenSubKey("frmLetture").GetValue("tipoLayout"))
        End Using

        ' Shown again on the user's scale: the stored 3.5 is shown as 7.
        ClickHomeTile(main, Function(m) m.tiSoftwareUpdates)
        f = Application.OpenForms.OfType(Of frmSettings)().Single()
        Assert.Equal({18, 7}, {CInt(f.FontSizeTrackBar.EditValue), CInt(f.TouchScaleTrackBar.EditValue)})
        Assert.Equal({"bande", "display"}, {CStr(f.LayoutTypeRadio.EditValue), CStr(f.EditionRadio.EditValue)})

        ' Changes followed by Cancel must not be stored. The font size stays 18 and the layout
        ' stays bande, both in the config and in frmLetture's shared field.
        f.FontSizeTrackBar.EditValue = 12
        f.LayoutTypeRadio.EditValue = "standard"
        f.CancelButton.PerformClick()
        Assert.True(f.IsDisposed)
        Assert.Equal(18, ConfigValues.GetFontSize())
        Assert.Equal("bande", frmLetture.tipoLayout)

        ' Saved again untouched: the stored scale stays the same.
        ClickHomeTile(main, Function(m) m.tiSoftwareUpdates)
        Application.OpenForms.OfType(Of frmSettings)().Single().SaveButton.PerformClick()
        ' The shown 7 goes back as 3.5, so a save does not halve the stored scale a second time.
        Assert.Equal(3.5D, ConfigValues.GetTouchScale())
    End Sub

    <Fact>
    Public Sub NextStartTakesTheStoredFontSizeAndScale()
        ' The process-wide DevExpress defaults are saved before InitSkins changes them, and the
        ' Finally block restores them for the tests that follow.
        Dim oldFont As Font = WindowsFormsSettings.DefaultFont, oldMenuFont As Font = WindowsFormsSettings.DefaultMenuFont
        Dim oldScale As Single = WindowsFormsSettings.TouchScaleFactor
        ConfigValues.SetFontSize(25)
        ' The stored 25 and 30 must give fonts of size 20 and a touch scale of 5 once InitSkins
        ' has run, as asserted below.
        ConfigValues.SetTouchScale(30)
        Try
            ' InitSkins is private to Startup, so it is invoked by reflection. CloseForm(False)
            ' does not throw when no splash form is open.
            GetType(Startup).GetMethod("InitSkins", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, Nothing)
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

            Assert.Equal({20.0F, 20.0F, 5.0F}, {WindowsFormsSettings.DefaultFont.Size, WindowsFormsSettings.DefaultMenuFont.Size, WindowsFormsSettings.TouchScaleFactor})
            ' Forms created after InitSkins must take the new default font size.
            Using dialog As New frmAttivaLicenza(), panel As New LicenseStatusPanel()
                Assert.Equal({20.0F, 20.0F}, {dialog.Font.Size, panel.Font.Size})
            End Using
        Finally
            WindowsFormsSettings.DefaultFont = oldFont
            WindowsFormsSettings.DefaultMenuFont = oldMenuFont
            WindowsFormsSettings.TouchScaleFactor = oldScale
        End Try
    End Sub

    <Fact>
    Public Sub ThreadExceptionHandlerEndsTheProgramOnlyOnAbort()
        ' Handle_ThreadException is private to Startup, so it is invoked by reflection, with this
        ' test as the sender.
        Dim handler As MethodInfo = GetType(Startup).GetMethod("Handle_ThreadException", BindingFlags.NonPublic Or BindingFlags.Static)
        ' A window that refuses to close stands for the program: Application.Exit asks it first,
        ' and its refusal cancels the exit, so the test process goes on.
        Dim exitCalls As Integer = 0
        Dim sentinel As New Form()
        Dim refuse As FormClosingEventHandler = Sub(s, e)
                                                    If e.CloseReason = CloseReason.ApplicationExitCall Then exitCalls += 1
                                                    e.Cancel = True
                                                End Sub
        AddHandler sentinel.FormClosing, refuse
        sentinel.Show()
        Dim report As String = Nothing
        ' The two reports are answered in order. After the first, answered Ignore, the program
        ' must go on; after the second, answered Abort, it must call Application.Exit.
        Ui.WhenShown(Of ErrorReportForm)(Sub(box)
                                             report = box.Controls("reportBox").Text
                                             box.DialogResult = DialogResult.Ignore
                                         End Sub)
        Ui.WhenShown(Of ErrorReportForm)(Sub(box) box.DialogResult = DialogResult.Abort)

        handler.Invoke(Nothing, {Me, New ThreadExceptionEventArgs(New InvalidOperationException("guasto di prova"))})
        ' Ignore leaves exitCalls at 0, and the report includes the exception's message.
        Assert.Equal(0, exitCalls)
        Assert.Contains("guasto di prova", report)
        handler.Invoke(Nothing, {Me, New ThreadExceptionEventArgs(New InvalidOperationException("guasto di prova"))})
        ' The handler is removed so that closing the sentinel later is no longer refused.
        RemoveHandler sentinel.FormClosing, refuse
        ' Abort calls Application.Exit exactly once, which shows up as one closing attempt with
        ' ApplicationExitCall.
        Assert.Equal(1, exitCalls)
    End Sub
End Class
