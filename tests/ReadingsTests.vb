Imports System.Globalization
Imports System.Reflection
Imports DevExpress.Xpo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports synoTro
Imports synoTro.dbInventario

''' <summary>
''' Drives the readings form frmLetture through its controls to check article lookup by barcode or
''' code, saving and deleting readings, quantity checks, keypad input, filtering, the article search
''' window and the two layouts. The constructor stores three articles and keeps their gids by code,
''' AddReading seeds readings against those gids, and StoredReadings reads back what the database
''' holds after each action. The helper methods act on the form and then pump the message loop with
''' Application.DoEvents, so that posted focus and click events have run before anything is
''' asserted. Dialogs are answered in advance through Ui.Answer or Ui.WhenShown, and the messages
''' they showed are checked through Ui.Messages.
''' </summary>
Public Class ReadingsTests
    Inherits ProgramTest

    ''' <summary>
    ''' Maps each article code to the gid given in the constructor, so tests can compare it with the
    ''' lookup's EditValue and AddReading can load the article by key.
    ''' </summary>
    Private ReadOnly gids As New Dictionary(Of String, Guid)
    ''' <summary>
    ''' The keypad key for the separator carries this same text, which is how Press finds it, and
    ''' quantity texts are built with it so they match the current culture.
    ''' </summary>
    Private Shared ReadOnly Sep As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

    ''' <summary>Three articles; ART2 has the barcode 8001234567890 and also the barcode "ART1" (another article's code).</summary>
    Public Sub New()
        Using s As New Session()
            ' Each pair is an article code and its description.
            For Each a In {({"ART1", "Vite 6mm"}), ({"ART2", "Bullone M8"}), ({"DADO", "Dado esagonale"})}
                Dim art As New articolo(s) With {.gid = Guid.NewGuid(), .idArticolo = a(0), .descrizione = a(1), .dataCreazione = Now, .dataUltimaModifica = Now}
                art.Save()
                gids(a(0)) = art.gid
                ' ART2 also gets the barcode "ART1", equal to another article's code, so the
                ' lookup test can show that a barcode match wins over a code match.
                If a(0) = "ART2" Then
                    For Each code In {"8001234567890", "ART1"}
                        Call New barcode(s) With {.gid = Guid.NewGuid(), .idArticolo = art, .codiceABarre = code, .dataCreazione = Now, .dataUltimaModifica = Now}.Save()
                    Next
                End If
            Next
        End Using
    End Sub

    Private Sub AddReading(ByVal code As String, ByVal qta As Integer, ByVal daysAgo As Integer)
        Using s As New Session()
            ' Both dates go back by daysAgo, so a reading added with 1 is newer than one added
            ' with 2, and the grid order the tests expect follows from that.
            Dim at As Date = Now.AddDays(-daysAgo)
            ' The article is loaded in this same session, because the reading and the object it
            ' refers to must share one session to be saved together.
            Call New lettura(s) With {.gid = Guid.NewGuid(), .idArticolo = s.GetObjectByKey(Of articolo)(gids(code)), .qta = qta, .dataCreazione = at, .dataUltimaModifica = at}.Save()
        End Using
    End Sub

    Private Shared Function StoredReadings() As List(Of lettura)
        Using s As New Session()
            ' ToList builds the list while the session is still open, before Using disposes it.
            Return New XPCollection(Of lettura)(s).ToList()
        End Using
    End Function

    Private Shared Function Open() As frmLetture
        Dim f As New frmLetture()
        ' Showing the form and pumping events lets its load handling fill the grids and lookups
        ' before a test reads them.
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Types into the code box and leaves it for the quantity box, as Enter after a scan does.</summary>
    Private Shared Sub EnterCode(ByVal f As frmLetture, ByVal text As String)
        ' The order matters: the text is set while the code box has focus, and moving focus to the
        ' quantity box is what makes the form look the code up.
        f.SearchEdit.Focus()
        f.SearchEdit.Text = text
        f.QuantityEdit.Focus()
        Application.DoEvents()
    End Sub

    ''' <summary>A click, then the events it posted.</summary>
    Private Shared Sub Click(ByVal b As SimpleButton)
        b.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Presses the keypad key showing that text.</summary>
    Private Shared Sub Press(ByVal f As frmLetture, ByVal text As String)
        ' The keypad buttons may be nested, so every control under it is searched, and First
        ' throws if no key shows that text.
        AllControls(f.Keypad).OfType(Of SimpleButton)().First(Function(k) k.Text = text).PerformClick()
    End Sub

    ''' <summary>A key pressed in a text editor (its inner box raises it, the editor passes it on).</summary>
    Private Shared Sub KeyIn(ByVal edit As TextEdit, ByVal key As Keys)
        Dim box = edit.Controls.OfType(Of TextBoxMaskBox)().Single()
        ' OnKeyDown is protected, so it is called through reflection on the editor's single inner
        ' box, and the editor receives the key as if it had been typed.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyEventArgs(key)})
    End Sub

    <Fact>
    Public Sub CodeBoxTakesABarcodeBeforeAnUpperCasedArticleCodeElseWarns()
        Dim f = Open()
        EnterCode(f, "8001234567890")
        Assert.Equal(gids("ART2"), f.ArticleLookup.EditValue)
        Assert.Equal("Bullone M8", f.ArticleLookup.Text)
        Assert.True(f.QuantityEdit.ContainsFocus)

        EnterCode(f, "ART1")      ' a barcode of ART2 comes before the article coded ART1
        Assert.Equal(gids("ART2"), f.ArticleLookup.EditValue)
        EnterCode(f, "art1")      ' no such barcode: the code, upper-cased
        Assert.Equal(gids("ART1"), f.ArticleLookup.EditValue)

        ' Answered in advance so that the warning raised by the unknown code "zzz" closes with OK.
        Ui.Answer(DialogResult.OK)
        EnterCode(f, "zzz")
        Assert.Equal({OUTMSG_NOTEXISTBARCODE}, Ui.Messages)
        Assert.Null(f.ArticleLookup.EditValue)
        Assert.True(f.SearchEdit.ContainsFocus)
        ' The bad code stays selected in a focused code box, so the next scan replaces it.
        Assert.Equal("zzz", f.SearchEdit.SelectedText)

        EnterCode(f, "dado")
        ' An empty code clears the article chosen for "dado" instead of keeping it.
        EnterCode(f, "")
        Assert.Null(f.ArticleLookup.EditValue)
        Assert.Equal("", f.ArticleLookup.Text)
    End Sub

    <Fact>
    Public Sub ArticleLookupPopupListsTheArticlesAndAPickedRowSetsItsGid()
        Dim f = Open()
        f.ArticleLookup.ShowPopup()
        Application.DoEvents()
        ' The popup grid sits in its own window, so all open forms are searched for the grid whose
        ' main view is the form's LookupView.
        Dim grid = Application.OpenForms.Cast(Of Form)().SelectMany(Function(w) AllControls(w)).OfType(Of GridControl)().Single(Function(g) g.MainView Is f.LookupView)
        Assert.Equal({"gid", "descrizione", "qta"}, grid.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.Name))
        Assert.Equal(3, f.LookupView.RowCount)
        ' The row is found by its data rather than by position, since the order of the three
        ' articles is not assumed.
        Dim row = Enumerable.Range(0, 3).Single(Function(i) CType(f.LookupView.GetRow(i), articolo).idArticolo = "DADO")

        ' OnCellClick is protected and is invoked through reflection; column 1 is the description
        ' column.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(1, row)})
        Application.DoEvents()
        Assert.Equal(gids("DADO"), f.ArticleLookup.EditValue)
        Assert.Equal("Dado esagonale", f.ArticleLookup.Text)
        ' Picking a row closes the popup, which disposes its grid.
        Assert.True(grid.IsDisposed)
    End Sub

    <Fact>
    Public Sub SaveNeedsAnArticleThenStoresTheReadingFirstInTheGrid()
        AddReading("ART1", 5, 1)
        Dim f = Open()
        Ui.Answer(DialogResult.OK)
        Click(f.SaveButton)
        ' With no article chosen, Save only warns, so the database still holds just the reading
        ' seeded above.
        Assert.Equal({OUTMSG_NOTSELECTEDARTICLE}, Ui.Messages)
        Assert.Single(StoredReadings())

        EnterCode(f, "8001234567890")
        f.QuantityEdit.Text = "7"
        ' Two seconds of slack on each side lets the saved times be compared with the clock across
        ' the click.
        Dim before = Now.AddSeconds(-2)
        Click(f.SaveButton)
        Dim saved = StoredReadings().Single(Function(l) l.idArticolo.idArticolo = "ART2")
        Assert.Equal(7, saved.qta)
        Assert.InRange(saved.dataCreazione, before, Now.AddSeconds(2))
        Assert.InRange(saved.dataUltimaModifica, before, Now.AddSeconds(2))
        ' The new reading becomes row 0 and the focused row, above the reading seeded one day
        ' earlier.
        Assert.Equal(2, f.ReadingsView.RowCount)
        Assert.Equal(0, f.ReadingsView.FocusedRowHandle)
        Assert.Equal(saved.gid, CType(f.ReadingsView.GetRow(0), lettura).gid)
        ' The article column shows the description, not the code.
        Assert.Equal("Bullone M8", f.ReadingsGrid.Rows(0).Cells("idArticolo").Value)
        Assert.Equal("", f.SearchEdit.Text)
        Assert.True(f.SearchEdit.ContainsFocus)
    End Sub

    <Fact>
    Public Sub QuantityMustBeAWholeNumberNotBelowZero()
        Dim f = Open()
        EnterCode(f, "dado")
        ' A fractional value, a negative value and an empty box are each rejected with the same
        ' message, and nothing is stored.
        For Each q In {"12" & Sep & "5", "-3", ""}
            f.QuantityEdit.Text = q
            Ui.Answer(DialogResult.OK)
            Click(f.SaveButton)
        Next
        Assert.Equal({OUTMSG_NUMERICVALUE, OUTMSG_NUMERICVALUE, OUTMSG_NUMERICVALUE}, Ui.Messages)
        Assert.Empty(StoredReadings())

        ' "12" followed by the separator and "00" has no fractional part, so it is accepted and
        ' stored as 12.
        f.QuantityEdit.Text = "12" & Sep & "00"
        Click(f.SaveButton)
        Assert.Equal(12, StoredReadings().Single().qta)
    End Sub

    <Fact>
    Public Sub DeleteAsksWithTheArticleAndRemovesTheReadingOnYes()
        AddReading("ART1", 5, 2)
        AddReading("DADO", 2, 1)
        Dim f = Open()
        Ui.Answer(DialogResult.No)
        Click(f.DeleteButton)
        Assert.Equal(2, f.ReadingsView.RowCount)

        Ui.Answer(DialogResult.Yes)
        Click(f.DeleteButton)
        Assert.All(Ui.Messages, Sub(m)
                                    Assert.Contains("DADO", m)
                                    Assert.Contains("Dado esagonale", m)
                                End Sub)
        Assert.Equal(1, f.ReadingsView.RowCount)
        Assert.Equal("ART1", CType(f.ReadingsView.GetRow(0), lettura).idArticolo.idArticolo)
        Assert.Equal("ART1", StoredReadings().Single().idArticolo.idArticolo)
    End Sub

    <Fact>
    Public Sub KeypadTypesIntoTheFocusedBoxResetsItAndSaves()
        Dim f = Open()
        EnterCode(f, "dado")
        Press(f, "1")
        Press(f, "4")
        Assert.Equal("14", f.QuantityEdit.Text)   ' the selected "1" was typed over
        ' The reset key empties the focused box.
        f.Keypad.KeyR1C4.PerformClick()           ' reset
        Assert.Equal("", f.QuantityEdit.Text)
        Press(f, "7")
        ' The "00" key appends two zeros, so "7" becomes "700".
        Press(f, "00")
        f.Keypad.KeyR2C4.PerformClick()           ' action: saves
        Dim saved = StoredReadings().Single()
        Assert.Equal(700, saved.qta)
        Assert.Equal("DADO", saved.idArticolo.idArticolo)

        ' A code typed but not left: the action key looks it up first, as a click on Save does.
        f.SearchEdit.Text = "art2"
        f.Keypad.KeyR2C4.PerformClick()
        ' Ordering by creation date picks the reading this second action saved.
        Assert.Equal("ART2", StoredReadings().OrderBy(Function(r) r.dataCreazione).Last().idArticolo.idArticolo)
    End Sub

    <Fact>
    Public Sub KeypadSeparatorAndInsertionRules()
        Dim f = Open()
        Dim q = f.QuantityEdit
        q.Focus()
        q.Text = ""
        Press(f, Sep)
        ' A separator typed into an empty box gets a leading zero, and the caret goes after it, at
        ' 2.
        Assert.Equal("0" & Sep, q.Text)
        Assert.Equal(2, q.SelectionStart)

        q.Text = "12" & Sep & "5"
        q.SelectionStart = 0
        Press(f, Sep)
        ' A second separator is not inserted; the caret only jumps past the existing one, to 3.
        Assert.Equal("12" & Sep & "5", q.Text)
        Assert.Equal(3, q.SelectionStart)

        q.Text = "12"
        q.SelectionStart = 1
        Press(f, "00")
        ' "00" is inserted at the caret: "1" + "00" + "2" gives "1002", and the caret ends after
        ' the inserted text, at 3.
        Assert.Equal("1002", q.Text)
        Assert.Equal(3, q.SelectionStart)

        q.Text = "123"
        q.SelectionStart = 1
        q.SelectionLength = 1
        Press(f, "8")
        ' A selection is replaced by the key: "1" + "8" + "3" gives "183".
        Assert.Equal("183", q.Text)
    End Sub

    <Fact>
    Public Sub FilterButtonNarrowsTheReadingsToTheTypedText()
        AddReading("ART1", 5, 2)
        AddReading("DADO", 2, 1)
        Dim f = Open()
        Dim column As String = Nothing
        ' The handler records the column the filter dialog proposes, types the value and closes
        ' the dialog with OK.
        Ui.WhenShown(Of FilterEditorForm)(Sub(fe)
                                               column = fe.ColumnBox.Text
                                               fe.ValueBox.Text = "dado"
                                               fe.DialogResult = DialogResult.OK
                                           End Sub)
        Click(f.FilterButton)
        Assert.Equal(f.ArticleColumn.Caption, column)
        ' "dado" matches only the DADO reading, whatever its case, so one row remains.
        Assert.Equal(1, f.ReadingsView.RowCount)
        Assert.Equal("DADO", CType(f.ReadingsView.GetRow(0), lettura).idArticolo.idArticolo)
    End Sub

    <Fact>
    Public Sub SearchFormNarrowsTheArticlesAndReturnsThePickedOne()
        Dim f = Open()
        Dim shown As New List(Of Integer)
        ' Registers a handler for the next search window, then clicks the form's search button to
        ' open it.
        Dim search = Sub(text As String, answer As Action(Of frmRicercaArticoli))
                         Ui.WhenShown(Of frmRicercaArticoli)(Sub(r)
                                                                 r.SearchTextEdit.Text = text
                                                                 shown.Add(r.ArticlesView.RowCount)
                                                                 answer(r)
                                                             End Sub)
                         Click(f.SearchButton)
                     End Sub
        ' Enter and OK each return the single matching article; Escape and Cancel close the window
        ' and keep the article chosen before.
        search("bull", Sub(r) KeyIn(r.SearchTextEdit, Keys.Enter))
        Assert.Equal(gids("ART2"), f.ArticleLookup.EditValue)
        search("esagon", Sub(r) r.btnOK.PerformClick())
        Assert.Equal(gids("DADO"), f.ArticleLookup.EditValue)
        search("vite", Sub(r) KeyIn(r.SearchTextEdit, Keys.Escape))
        search("", Sub(r) r.CancelButton.PerformClick())
        Assert.Equal(gids("DADO"), f.ArticleLookup.EditValue)
        ' "bull", "esagon" and "vite" each match one article, and an empty text lists all three.
        Assert.Equal({1, 1, 1, 3}, shown)
    End Sub

    <Fact>
    Public Sub BandeLayoutResizesTheFormAndMovesItsItemsStandardKeepsTheDesignerOne()
        ' The layout is read from this shared field when the form is built, so it is set before
        ' each Open.
        frmLetture.tipoLayout = cstLayoutFisso
        Dim bande = Open()
        Assert.Equal(New Drawing.Size(960, 700), bande.Size)
        Assert.Equal(New Drawing.Point(520, 0), bande.KeypadItem.Location)
        Assert.True(bande.Keypad.Left > bande.SearchEdit.Right)   ' keypad beside the entry fields
        Assert.True(bande.SearchButton.Visible AndAlso bande.SaveButton.Visible)

        frmLetture.tipoLayout = cstTipoLayoutDefault
        Dim standard = Open()
        Assert.NotEqual(New Drawing.Size(960, 700), standard.Size)
        Assert.Equal(New Drawing.Point(0, 124), standard.KeypadItem.Location)
        Assert.True(standard.Keypad.Top > standard.SearchButton.Bottom)   ' keypad under the buttons
    End Sub
End Class
