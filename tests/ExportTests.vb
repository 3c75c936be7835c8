Imports System.IO
Imports System.Xml.Linq
Imports ClosedXML.Excel
Imports DevExpress.Xpo
Imports DevExpress.XtraBars.Docking2010.Views.WindowsUI
Imports synoTro
Imports synoTro.dbInventario

Public Class ExportTests
    Inherits ProgramTest

    ''' <summary>
    ''' xUnit makes a new instance of the class for each test, so each test gets its own main window
    ''' over the empty database that ProgramTest prepares, already shown when the test starts.
    ''' </summary>
    Private ReadOnly main As frmMain

    Public Sub New()
        main = NewMainForm()
        main.Show()
    End Sub

    ''' <summary>ART1 "Uno" read three times (2, 3, 5), ART2 "Due" once (4).</summary>
    Private Sub StoreReadings()
        ' Articles are saved before their readings so that each lettura refers to a stored
        ' articolo. The export totals the tests expect come from these rows: ART1 is 2 + 3 + 5 =
        ' 10 and ART2 is 4.
        Using s As New Session()
            Dim uno As New articolo(s) With {.idArticolo = "ART1", .descrizione = "Uno"}
            Dim due As New articolo(s) With {.idArticolo = "ART2", .descrizione = "Due"}
            uno.Save()
            due.Save()
            ' Each tuple pairs an article with a quantity: Item1 becomes the reading's idArticolo
            ' reference and Item2 its qta.
            For Each r In {(uno, 2), (uno, 3), (uno, 5), (due, 4)}
                Dim l As New lettura(s) With {.idArticolo = r.Item1, .qta = r.Item2, .dataCreazione = Date.Now, .dataUltimaModifica = Date.Now}
                l.Save()
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Each call opens its own Session, so it sees whatever the program has stored by then. ToList
    ''' builds the list before the session is disposed.
    ''' </summary>
    Private Shared Function Readings() As List(Of lettura)
        Using s As New Session()
            Return New XPCollection(Of lettura)(s).ToList()
        End Using
    End Function

    ''' <summary>Export tile, the file name typed in the options dialog, Esporta.</summary>
    Private Sub Export(ByVal file As String)
        ' The options-dialog step is queued before the tile is clicked. The click opens the dialog
        ' modally, and Ui's timer can only answer it from inside that modal loop.
        Ui.WhenShown(Of frmOpzioniEsportazione)(Sub(f)
                                                    f.ButtonEditFileName.Text = file
                                                    f.btnExport.PerformClick()
                                                End Sub)
        ClickTile(main, main.ExportTile)
    End Sub

    <Fact>
    Public Sub XlsxExportHasOneRowPerArticleWithTheSummedQuantity()
        StoreReadings()
        Dim file = Path.Combine(DataDir, "inventario.xlsx")

        Export(file)

        ' Done shows that the queued dialog step was taken. With no WaitForm1 still open, the wait
        ' form is known to close once the export ends.
        Assert.True(Ui.Done)
        Assert.Empty(Application.OpenForms.OfType(Of WaitForm1)())
        Using book As New XLWorkbook(file)
            ' Each used row becomes its first three cells, read as formatted text and joined by
            ' '|'. The summed 10 for ART1 is therefore compared as the sheet shows it.
            Dim rows = book.Worksheet(1).RowsUsed().Select(Function(r) String.Join("|", r.Cells(1, 3).Select(Function(c) c.GetFormattedString())))
            Assert.Equal({"Codice articolo|Descrizione articolo|Quantita", "ART1|Uno|10", "ART2|Due|4"}, rows)
        End Using
    End Sub

    <Fact>
    Public Sub AnExportThatFailsIsReportedAndClosesTheWaitForm()
        StoreReadings()
        ' Nothing creates the folder 'manca' under DataDir, so writing the file fails with
        ' DirectoryNotFoundException, and that exception must reach the error report form.
        Dim report As String = Nothing
        Ui.WhenShown(Of frmOpzioniEsportazione)(Sub(f)
                                                    f.ButtonEditFileName.Text = Path.Combine(DataDir, "manca", "inventario.xlsx")
                                                    f.btnExport.PerformClick()
                                                End Sub)
        ' Ignore closes the report so the tile's click can return. The report text is kept to
        ' check which exception reached it.
        Ui.WhenShown(Of norreMexErrorHandler.ErrorReportForm)(Sub(box)
                                                                  report = box.Controls("reportBox").Text
                                                                  box.DialogResult = DialogResult.Ignore
                                                              End Sub)

        ClickTile(main, main.ExportTile)

        Assert.True(Ui.Done)
        Assert.Contains("DirectoryNotFoundException", report)
        Assert.Empty(Application.OpenForms.OfType(Of WaitForm1)())
    End Sub

    <Fact>
    Public Sub XmlEditionExportsTheYexpDocument()
        StoreReadings()
        ' The tests call this the XML edition: with it set, the export writes an XML document with
        ' YLET elements instead of a sheet.
        ConfigValues.SetEdition("1331783426")
        Dim file = Path.Combine(DataDir, "inventario.eio")

        Export(file)

        ' The expected YLETID is the article's gid, not a reading's id, so it is taken from any
        ' stored ART1 reading.
        Dim art1Gid = Readings().First(Function(l) l.idArticolo.idArticolo = "ART1").idArticolo.gid.ToString()
        ' Each YLET becomes its child elements written as name=value and joined by '|' in document
        ' order. The assertions therefore also fix the order ID, article code, quantity.
        Dim lets = XDocument.Load(file).Root.Elements("YLET").Select(Function(y) String.Join("|", y.Elements().Select(Function(e) e.Name.LocalName & "=" & e.Value)))
        Assert.Equal(2, lets.Count())
        Assert.Equal("YLETID=" & art1Gid & "|YLETCOD_ART=ART1|YLETQTA=10", lets(0))
        ' For ART2 only the end is compared, because its YLETID is the gid of an article not read
        ' here.
        Assert.EndsWith("|YLETCOD_ART=ART2|YLETQTA=4", lets(1))
    End Sub

    <Fact>
    Public Sub XmlEditionOpenFileTileReadsAYexpFileSkippingUnknownCodes()
        Using s As New Session()
            Dim uno As New articolo(s) With {.idArticolo = "ART1", .descrizione = "Uno"}
            uno.Save()
        End Using
        ConfigValues.SetEdition("1331783426")
        Dim file = Path.Combine(DataDir, "letture.eio")
        ' Each YLET gets a fresh Guid as its ID. Only the code and the quantity are checked
        ' afterwards.
        Dim yLet = Function(code As String, qta As Integer) New XElement("YLET", New XElement("YLETID", Guid.NewGuid()), New XElement("YLETCOD_ART", code), New XElement("YLETQTA", qta))
        ' NOPE names no stored article, so of the two readings only ART1 with 7 is expected to be
        ' stored.
        Call New XDocument(New XElement("YEXP", yLet("ART1", 7), yLet("NOPE", 3))).Save(file)
        ' The file-dialog step is queued before the click, because the open-file tile shows the
        ' dialog modally.
        Ui.ChooseFile(file)

        ClickTile(main, main.OpenFileTile)

        Assert.True(Ui.Done)
        Dim stored = Readings().Single()
        Assert.Equal(("ART1", 7), (stored.idArticolo.idArticolo, stored.qta))
    End Sub

    <Theory>
    <InlineData(DialogResult.Yes, 0)>
    <InlineData(DialogResult.No, 4)>
    Public Sub ClearReadingsTileDeletesEveryReadingOnlyOnYes(ByVal answer As DialogResult, ByVal left As Integer)
        StoreReadings()
        ' The answer is queued before the click. As the InlineData pairs give, Yes must delete all
        ' four readings stored above, and No must leave all four.
        Ui.Answer(answer)

        ClickTile(main, main.ClearReadingsTile)

        ' Single also proves that the tile asks exactly one question.
        Assert.StartsWith("Sei sicuro di voler cancellare le letture?", Ui.Messages.Single())
        Assert.Equal(left, Readings().Count)
    End Sub

    <Fact>
    Public Sub ExportDialogWantsANameAndAsksBeforeOverwriting()
        Dim file = Path.Combine(DataDir, "vecchio.xlsx")
        ' A file with known content is put in place beforehand, so any overwrite would show in its
        ' text.
        IO.File.WriteAllText(file, "vecchio")
        ' Esporta is pressed after the step ends: the message box it opens is the next step.
        Ui.WhenShown(Of frmOpzioniEsportazione)(Sub(f) f.btnExport.PerformClick())
        ' In the first round no name is typed, and Esporta opens the 'Specificare un nome' box,
        ' answered OK. The next step then finds the options dialog again.
        Ui.Answer(DialogResult.OK)
        Ui.WhenShown(Of frmOpzioniEsportazione)(Sub(f)
                                                    f.ButtonEditFileName.Text = file
                                                    f.btnExport.PerformClick()
                                                End Sub)
        ' No to the overwrite question, followed by Cancel, must close the dialog without writing,
        ' so the file still reads 'vecchio'.
        Ui.Answer(DialogResult.No)
        Ui.WhenShown(Of frmOpzioniEsportazione)(Sub(f) f.btnCannel.PerformClick())

        ClickTile(main, main.ExportTile)

        Assert.True(Ui.Done)
        Assert.StartsWith("Specificare un nome", Ui.Messages(0))
        Assert.StartsWith("Il file esiste già. Lo sovrascrivo?", Ui.Messages(1))
        Assert.Equal("vecchio", IO.File.ReadAllText(file))
    End Sub

    <Theory>
    <InlineData("GestioneMagazzino", ".csv")>
    <InlineData("1331783426", ".eio")>
    Public Sub SaveDialogGivesTheEditionsExtension(ByVal edition As String, ByVal extension As String)
        ConfigValues.SetEdition(edition)
        Dim chosen As Object = Nothing
        ' The only SimpleButton inside the file-name edit opens the save dialog. It is queued
        ' first so that ChooseFile's step answers that dialog.
        Ui.WhenShown(Of frmOpzioniEsportazione)(Sub(f) f.ButtonEditFileName.Controls.OfType(Of DevExpress.XtraEditors.SimpleButton)().Single().PerformClick())
        ' The name is given without an extension. The dialog must add the edition's own, .csv or
        ' .eio as InlineData pairs them.
        Ui.ChooseFile(Path.Combine(DataDir, "inventario"))
        Ui.WhenShown(Of frmOpzioniEsportazione)(Sub(f)
                                                    ' EditValue is read once the save dialog has closed,
                                                    ' to get the name it returned.
                                                    chosen = f.ButtonEditFileName.EditValue
                                                    f.btnCannel.PerformClick()
                                                End Sub)

        ClickTile(main, main.ExportTile)

        Assert.True(Ui.Done)
        Assert.Equal(Path.Combine(DataDir, "inventario" & extension), chosen)
    End Sub
End Class
