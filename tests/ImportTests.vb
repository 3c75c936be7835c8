Imports System.IO
Imports DevExpress.Xpo
Imports DevExpress.XtraEditors
Imports synoTro
Imports synoTro.dbInventario

Public Class ImportTests
    Inherits ProgramTest

    ''' <summary>A sheet with headers Cod, Nome, Prezzo, Qta, EAN and the given data rows: row 5 has no
    ''' code, row 3 a barcode typed as a number.</summary>
    Private Function Sheet(ByVal rows As Integer) As String
        ' Data rows go in sheet rows 1 to rows, below header row 0. Row r holds price r * 1.5 and
        ' stock r, so row 3 gives 4.5 and 3, the values the first test checks.
        Dim file = Path.Combine(DataDir, "articoli.xlsx")
        Using book As New DevExpress.Spreadsheet.Workbook()
            Dim ws = book.Worksheets(0)
            Dim headers = {"Cod", "Nome", "Prezzo", "Qta", "EAN"}
            For c = 0 To 4
                ws.Cells(0, c).SetValue(headers(c))
            Next
            For r = 1 To rows
                ' The code is padded to three digits: row 3 gives ART003 and row 41 gives ART041.
                ' Row 5 gets an empty code, so it has no code at all.
                ws.Cells(r, 0).SetValue(If(r = 5, "", "ART" & r.ToString("000")))
                ws.Cells(r, 1).SetValue("Articolo " & r)
                ws.Cells(r, 2).SetValue(r * 1.5)
                ws.Cells(r, 3).SetValue(r)
                ' CObj gives both If branches the type Object. Row 3 stores a number, so the
                ' import has to turn a numeric cell into the barcode text 8001234567890.
                ws.Cells(r, 4).SetValue(If(r = 3, CObj(8001234567890.0), "EAN" & r))
            Next
            book.SaveDocument(file)
        End Using
        Return file
    End Function

    ''' <summary>Queues, for the import form, the picks in the map grid (for each target field given,
    ''' the sheet column given after it) and the Import button.</summary>
    Private Shared Sub MapAndImport(ByVal ParamArray picks() As String)
        ' Picks alternate between a target field and a sheet column, so i steps by 2. The grid row
        ' whose importaIn cell equals the target gets the column name in its da cell, and Single
        ' fails the step if no row or more than one row matches.
        Ui.WhenShown(Of ArticleImportForm)(Sub(f)
                                               For i = 0 To picks.Length - 1 Step 2
                                                   Dim target = picks(i)
                                                   f.gcColonne.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("importaIn").Value) = target).Cells("da").Value = picks(i + 1)
                                               Next
                                               f.ImportButton.PerformClick()
                                           End Sub)
    End Sub

    ''' <summary>Clicks the open-file tile of the main window; the steps queued before (the file chosen
    ''' in the dialog, the import) run, then the import form is closed.</summary>
    Private Sub ClickOpenFileTile()
        ' The close step is queued after every step the test has already queued, because Ui takes
        ' steps strictly in queue order.
        Ui.WhenShown(Of ArticleImportForm)(Sub(f) f.CloseButton.PerformClick())
        Dim main = NewMainForm()
        main.Show()
        ClickTile(main, main.OpenFileTile)
    End Sub

    Private Shared Function Articles() As List(Of articolo)
        Using s As New Session()
            ' The articles are ordered by code so the tests can compare them with lists written in
            ' that order.
            Return New XPCollection(Of articolo)(s).OrderBy(Function(a) a.idArticolo).ToList()
        End Using
    End Function

    Private Shared Function Barcodes() As List(Of barcode)
        Using s As New Session()
            Return New XPCollection(Of barcode)(s).ToList()
        End Using
    End Function

    <Fact>
    Public Sub ImportStoresTheFirstFortyRowsWithACodeAndReportsTheCounts()
        ' With 45 rows, only the first 40 (ART001 to ART040) are imported. Row 5 has no code,
        ' which leaves 39, so ART005 and ART041 onward are missing.
        Ui.ChooseFile(Sheet(45))
        MapAndImport("Codice", "Cod", "Descrizione", "Nome", "Listino", "Prezzo", "Giacenza", "Qta", "Barcode", "EAN")
        Dim reviewed As Integer
        ' The boxes are answered in queue order. The second one answered, Messages(1), is the
        ' notice about the 40-row limit.
        Ui.Answer(DialogResult.Yes)
        Ui.Answer(DialogResult.OK)
        ' The review form lists the articles about to be stored. Its row count is kept before OK
        ' confirms them.
        Ui.WhenShown(Of frmImpNuoviArticoli)(Sub(r)
                                                 reviewed = r.ArticlesGrid.RowCount
                                                 r.OkButton.PerformClick()
                                             End Sub)
        ' The last box answered, Messages(2), holds the summary with the counts of imported
        ' articles and barcodes.
        Ui.Answer(DialogResult.OK)

        ClickOpenFileTile()

        Assert.True(Ui.Done)
        Assert.StartsWith("La versione di prova importa solo le prime 40 righe", Ui.Messages(1))
        Assert.Equal(39, reviewed)
        Dim stored = Articles()
        Assert.Equal(39, stored.Count)
        Assert.DoesNotContain(stored, Function(a) a.idArticolo = "ART005" OrElse a.idArticolo = "ART041")
        Dim third = stored.Single(Function(a) a.idArticolo = "ART003")
        ' InvariantCulture prints the price as 4.5 whatever the thread culture is. Row 3's values
        ' are 3 * 1.5 and 3.
        Assert.Equal({"Articolo 3", "4.5", "3"}, {third.descrizione, third.listino.ToString(Globalization.CultureInfo.InvariantCulture), third.esistenza.ToString()})
        Dim codes = Barcodes()
        Assert.Equal(39, codes.Count)
        ' The numeric cell's barcode must be stored as plain digits, with no decimal part or
        ' exponent.
        Assert.Equal("8001234567890", codes.Single(Function(b) b.idArticolo.idArticolo = "ART003").codiceABarre)
        Assert.Contains("Articoli importati :39", Ui.Messages(2))
        Assert.Contains("Codici a barre importati :39", Ui.Messages(2))
    End Sub

    <Fact>
    Public Sub NumericCodesAreImportedAndAnEmptyBarcodeCellGivesNoBarcode()
        Dim file = Path.Combine(DataDir, "numeri.xlsx")
        Using book As New DevExpress.Spreadsheet.Workbook()
            ' The rows are a header, then the number 1001 with no barcode, then a text code with
            ' EAN2. Cells holding Nothing are skipped, so they stay empty in the sheet.
            Dim cells = {New Object() {"Cod", "Nome", "EAN"}, New Object() {1001.0, "Vite", Nothing}, New Object() {"ART2", "Dado", "EAN2"}}
            For r = 0 To 2
                For c = 0 To 2
                    If cells(r)(c) IsNot Nothing Then book.Worksheets(0).Cells(r, c).SetValue(cells(r)(c))
                Next
            Next
            book.SaveDocument(file)
        End Using
        Ui.ChooseFile(file)
        MapAndImport("Codice", "Cod", "Descrizione", "Nome", "Barcode", "EAN")
        Ui.Answer(DialogResult.Yes)
        Ui.WhenShown(Of frmImpNuoviArticoli)(Sub(r) r.OkButton.PerformClick())
        Ui.Answer(DialogResult.OK)

        ClickOpenFileTile()

        Assert.True(Ui.Done)
        ' 1001.0 must come back as the code "1001", and ordering by code puts it before ART2.
        Assert.Equal({"1001", "ART2"}, Articles().Select(Function(a) a.idArticolo))
        ' Only ART2 had a barcode, so row 1's empty cell must give none.
        Assert.Equal("EAN2", Barcodes().Single().codiceABarre)
    End Sub

    <Theory>
    <InlineData("Codice")>
    <InlineData("Descrizione")>
    Public Sub ImportNeedsCodeAndDescriptionMapped(ByVal unmapped As String)
        ' Removing the unmapped target and the column after it leaves a single pair. For Codice
        ' that is Descrizione to Nome, and for Descrizione it is Codice to Cod.
        Dim picks = {"Codice", "Cod", "Descrizione", "Nome"}.ToList()
        picks.RemoveRange(picks.IndexOf(unmapped), 2)
        Ui.ChooseFile(Sheet(3))
        MapAndImport(picks.ToArray())
        Dim caption As String = Nothing
        Ui.Answer(DialogResult.Yes)
        ' The caption is read straight from the box, because Answer records only the message text.
        Ui.WhenShown(Of XtraMessageBoxForm)(Sub(box)
                                                caption = box.Text
                                                box.DialogResult = DialogResult.OK
                                            End Sub)

        ClickOpenFileTile()

        Assert.True(Ui.Done)
        Assert.Equal("tracciato importazione non completo", caption)
        ' Nothing may be stored when one of the two required fields has no column.
        Assert.Empty(Articles())
    End Sub

    <Fact>
    Public Sub UnmappedPriceStockAndBarcodeGiveZeroesAndNoBarcodes()
        Ui.ChooseFile(Sheet(3))
        MapAndImport("Codice", "Cod", "Descrizione", "Nome")
        Ui.Answer(DialogResult.Yes)
        Ui.WhenShown(Of frmImpNuoviArticoli)(Sub(r) r.OkButton.PerformClick())
        Ui.Answer(DialogResult.OK)

        ClickOpenFileTile()

        Assert.True(Ui.Done)
        Dim stored = Articles()
        Assert.Equal({"ART001", "ART002", "ART003"}, stored.Select(Function(a) a.idArticolo))
        ' With Listino and Giacenza unmapped, both are zero on every article.
        Assert.All(stored, Sub(a) Assert.Equal({0D, 0D}, {a.listino, a.esistenza}))
        Assert.Empty(Barcodes())
        ' With only three rows, the second box answered holds the summary.
        Assert.Contains("Codici a barre importati :0", Ui.Messages(1))
    End Sub

    <Fact>
    Public Sub AFileThatCannotBeReadIsReportedAndTheFormIsNotShown()
        Dim file = Path.Combine(DataDir, "rotto.xlsx")
        ' The file has an .xlsx name but holds plain text, so loading it as a spreadsheet fails.
        IO.File.WriteAllText(file, "non un foglio")
        Dim shown As Boolean = False
        Ui.ChooseFile(file)
        Ui.Answer(DialogResult.OK)

        Dim main = NewMainForm()
        main.Show()
        ' Idle fires whenever the program's message loops go idle, so the import form being
        ' visible at any such moment sets shown. OrElse keeps it true once it has been set.
        AddHandler Application.Idle, Sub() shown = shown OrElse Application.OpenForms.OfType(Of ArticleImportForm)().Any(Function(x) x.Visible)
        ClickTile(main, main.OpenFileTile)

        Assert.True(Ui.Done)
        ' The single message is the load error, closed by the OK answer queued above.
        Assert.Equal("Impossibile caricare il file Excel.", Ui.Messages.Single())
        Assert.False(shown)
        Assert.Empty(Application.OpenForms.OfType(Of WaitForm1)())
    End Sub
End Class
