Imports System.IO
Imports DevExpress.Xpo
Imports norreMexErrorHandler
Imports synoTro

''' <summary>
''' Runs Startup.Main from start to finish with the data folder removed and catches the windows it
''' opens through Ui.WhenShown. One test expects a fresh database holding the three tables and a
''' main window showing the unlicensed subtitle and the modified date in its title. Another puts a
''' folder where the database file belongs, so opening it fails, and expects an error report and no
''' main window. The last checks the licence status and which check results count as success.
''' </summary>
Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Public Sub StartCreatesTheDatabaseAndOpensTheUnlicensedMainWindow()
        ' Deleting the data folder makes startup create the database from scratch.
        Directory.Delete(DataDir, True)
        Dim subtitle As String = Nothing, title As String = Nothing
        Ui.WhenShown(Of frmMain)(Sub(main)
                                     subtitle = main.HomePage.Subtitle
                                     title = main.Text
                                     main.Close()
                                 End Sub)

        Startup.Main()

        Assert.Equal("Sistema inventariale non licenziato", subtitle)
        Assert.EndsWith(" - data di sistema: " & VersionInfo.GetModifiedDate(), title)
        ' With AutoCreateOption.None a missing table makes the count query fail instead of being
        ' created by this session.
        Using s As New Session(XpoDefault.GetDataLayer(AppPaths.GetConnectionString(), DevExpress.Xpo.DB.AutoCreateOption.None))
            For Each table In {"articolo", "barcode", "lettura"}
                s.ExecuteNonQuery("SELECT count(*) FROM " & table)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ADatabaseThatCannotBeOpenedIsReportedAndTheMainWindowIsNotOpened()
        Directory.Delete(DataDir, True)
        ' A folder named like the database file stands in its place, so the database cannot be
        ' opened as a file.
        Directory.CreateDirectory(Path.Combine(AppPaths.GetDataFolder(), "inventario.db"))
        Dim report As String = Nothing, mainShown As Boolean = False
        Ui.WhenShown(Of ErrorReportForm)(Sub(box)
                                             report = box.Controls("reportBox").Text
                                             ' Closing the report with Ignore lets Main go on, and
                                             ' the test checks that the main window still does not
                                             ' open.
                                             box.DialogResult = DialogResult.Ignore
                                         End Sub)
        Ui.WhenShown(Of frmMain)(Sub(main)
                                     mainShown = True
                                     main.Close()
                                 End Sub)

        Startup.Main()

        Assert.False(mainShown)
        Assert.StartsWith("1331781717", report)
    End Sub

    <Fact>
    Public Sub LicenceCheckGivesInvalidUnderTheRefusingClient()
        Assert.Equal(NativeLibraryLoader.LicenseStatus.Invalid, NativeLibraryLoader.CheckLicense())
        ' A grace period counts as success, while an expired result does not.
        Assert.True(NativeLibraryLoader.IsSuccessStatus(CheckResult.SuccessGracePeriod))
        Assert.False(NativeLibraryLoader.IsSuccessStatus(CheckResult.Expired))
    End Sub
End Class
