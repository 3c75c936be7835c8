' Records inventory readings: the user identifies an article by barcode, by article code or
' through a search dialog, enters a quantity and saves it as a new dbInventario.lettura that is
' added to the on-screen reading list. Search validation fills ArticleLookup and moves focus to
' the quantity, and Save requires both a selected article and a parsable quantity. An on-screen
' keypad types into the layout's editors and can trigger Save. The layout choice is a per-user
' setting read when the form is built.
Imports DevExpress.XtraEditors
Imports DevExpress.Data.Filtering

Public Class frmLetture
    Inherits MainForm
    Public Shared Property tipoLayout() As String
        Get
            ' Reads the per-user "frmLetture" setting, returning cstTipoLayoutDefault when nothing
            ' is stored.
            Return DnsSettingsProvider.GetSettings().getValue(DnsSettingsProvider.cstUtente, cstTipoLayoutDefault, "frmLetture")
        End Get
        Set(ByVal value As String)
            ' Any value other than the two known layout constants is stored as the default, so the
            ' getter only ever returns one of those two.
            If Not (value = cstLayoutFisso Or value = cstTipoLayoutDefault) Then
                value = cstTipoLayoutDefault
            End If
            DnsSettingsProvider.GetSettings().setValue(DnsSettingsProvider.cstUtente, value, "frmLetture")
        End Set
    End Property

    Public Sub New()
        InitializeComponent()

        ' Only the fixed layout loads the embedded XML layout and sets a fixed 960x700 size;
        ' BeginUpdate is paired with EndUpdate in Finally so the layout is unlocked even if
        ' restoring fails.
        If tipoLayout = cstLayoutFisso Then
            MainLayout.BeginUpdate()
            Try
                Using layoutStream As IO.Stream = Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("synoTro.layoutFrmLetture.xml")
                    MainLayout.RestoreLayoutFromStream(layoutStream)
                End Using
                Me.Height = 700
                Me.Width = 960
            Catch
            Finally
                MainLayout.EndUpdate()
            End Try
        End If
        ArticleList.LoadingEnabled = True
    End Sub

    Private Sub ArticleLookup_QueryPopUp(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ArticleLookup.QueryPopUp
        Dim edit As GridLookUpEdit = CType(sender, GridLookUpEdit)
        Dim props As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit = edit.Properties
        ' Sets the popup width to the editor width minus 4 pixels and keeps the current popup
        ' height.
        props.PopupFormSize = New Size(edit.Width - 4, props.PopupFormSize.Height)
    End Sub

    ''' <summary>
    ''' A blank search clears the selected article. Otherwise the text is tried first as a barcode,
    ''' then in upper case as an article id, and on success focus moves to the quantity. Cancel is
    ''' never set, so an unknown code shows a message but focus is still allowed to leave.
    ''' </summary>
    Private Sub Barcode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles SearchEdit.Validating
        If String.IsNullOrWhiteSpace(SearchEdit.Text) Then
            ArticleLookup.EditValue = Nothing
        Else
            Dim qr As dbInventario.barcode = DataSession.FindObject(Of dbInventario.barcode)(CriteriaOperator.Parse("codiceABarre = ?", SearchEdit.Text))
            If Not qr Is Nothing Then
                ArticleLookup.EditValue = qr.idArticolo.gid
                QuantityEdit.SelectAll()
                QuantityEdit.Focus()
            Else
                Dim a As dbInventario.articolo = _
                DataSession.FindObject(Of dbInventario.articolo)(CriteriaOperator.Parse("idArticolo = ?", SearchEdit.Text.ToUpper))
                If a Is Nothing Then
                    ArticleLookup.EditValue = Nothing
                    SearchEdit.SelectAll()
                    XtraMessageBox.Show(OUTMSG_NOTEXISTBARCODE, MSGERROR_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    SearchEdit.SelectAll()
                    SearchEdit.Focus()
                Else
                    ArticleLookup.EditValue = a.gid
                    QuantityEdit.SelectAll()
                    QuantityEdit.Focus()
                End If
            End If
        End If

    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        If ArticleLookup.EditValue Is Nothing Then
            XtraMessageBox.Show(OUTMSG_NOTSELECTEDARTICLE, MSGERROR_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            SearchEdit.Focus()
            Exit Sub
        End If
        Dim quantita As Integer
        Try
            ' AllowDecimalPoint alone accepts "7" or "7.00" (giving 7, with the current culture's
            ' separator) but rejects "7.5", "-3", surrounding spaces or an empty value. Each
            ' rejection throws and lands in the Catch below.
            quantita = Integer.Parse(QuantityEdit.EditValue, System.Globalization.NumberStyles.AllowDecimalPoint)
        Catch
            XtraMessageBox.Show(OUTMSG_NUMERICVALUE, MSGERROR_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        ' The reading is created in the form's DataSession, and its article is loaded by the GUID
        ' held in ArticleLookup.EditValue.
        Dim l As dbInventario.lettura = New dbInventario.lettura(DataSession)

        With l
            .gid = Guid.NewGuid
            .idArticolo = DataSession.GetObjectByKey(Of dbInventario.articolo)(ArticleLookup.EditValue)
            .dataCreazione = Date.Now
            .dataUltimaModifica = Date.Now
            .qta = quantita
        End With
        l.Save()
        ' After saving, the reading is added to the grid's list, the search box is cleared for the
        ' next scan, and the grid focuses its first row.
        ReadingList.Add(l)
        SearchEdit.Text = String.Empty
        SearchEdit.Focus()
        Me.ReadingsView.MoveFirst()
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' While the search box is blank, each key-down is flagged as handled.
    ''' </summary>
    Private Sub SearchEdit_KeyDown(sender As Object, e As KeyEventArgs) Handles SearchEdit.KeyDown
        If String.IsNullOrWhiteSpace(SearchEdit.Text) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Keypad_KeyPressed(key As String) Handles Keypad.KeyPressed
        NumericKeypad.InsertKey(MainLayout, key)
    End Sub

    Private Sub Keypad_ActionRequested() Handles Keypad.ActionRequested
        ' Routes the keypad's action through the Save button, so it goes through the same article
        ' and quantity checks.
        SaveButton.PerformClick()
    End Sub

    Private Sub Keypad_ResetRequested() Handles Keypad.ResetRequested
        Keypad.ResetActiveEdit(MainLayout)
    End Sub

    Private Sub DeleteButton_Click(sender As Object, e As EventArgs) Handles DeleteButton.Click
        ' Only a focused reading that has an article can be deleted. It is removed from the list
        ' before Delete, and the list is then reloaded.
        Dim l As dbInventario.lettura = GridRowHelper.GetFocusedRow(Of dbInventario.lettura)(ReadingsView)
        If Not l Is Nothing Then
            If Not l.idArticolo Is Nothing Then
                If XtraMessageBox.Show(String.Format(My.Resources.prompt.promptEliminaRiga, l.idArticolo.idArticolo, l.idArticolo.descrizione), My.Resources.prompt.captionConfermaRichiesta, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ReadingList.Remove(l)
                    l.Delete()
                    ReadingList.Reload()
                End If
            End If
        End If

    End Sub

    Private Sub FilterButton_Click(sender As Object, e As EventArgs) Handles FilterButton.Click
        ReadingsView.ShowFilterEditor(NameColumn)
    End Sub

    Private Sub SearchButton_Click(sender As Object, e As EventArgs) Handles SearchButton.Click
        Dim f As frmRicercaArticoli = New frmRicercaArticoli
        Try
            ' The article is taken from the dialog only when it closes with OK, and the dialog is
            ' disposed in every case.
            If f.ShowDialog(Me) = DialogResult.OK Then
                ArticleLookup.EditValue = f.gid
                QuantityEdit.SelectAll()
                QuantityEdit.Focus()
            End If
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
