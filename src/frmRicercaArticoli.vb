' Lets the user pick one article from a DevExpress grid bound to the XPO collection passed to the
' constructor. Typing in SearchTextEdit filters the grid. Enter in either search box, a
' double-click on a row, or the OK button copies the focused article's idArticolo and gid into the
' read-only properties and closes the modal dialog with OK. The caller reads those two properties
' after ShowDialog returns OK; Escape returns Abort and the Cancel button returns Cancel.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors
Imports System.Windows.Forms

Public Class frmRicercaArticoli
    ''' <summary>
    ''' Holds the caller's collection, which is also the grid's data source for the dialog's
    ''' lifetime.
    ''' </summary>
    Dim FilteredXpoArticoli As DevExpress.Xpo.XPCollection = Nothing

    Public Sub New()
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub

    Public Sub New(xpc As DevExpress.Xpo.XPCollection)
        ' Runs the designer setup first so Articles and ArticlesGrid exist before they are touched
        ' below.
        MyClass.New()

        ' Stops the designer's Articles collection from loading, since the grid is rebound to the
        ' supplied collection on the next lines.
        Me.Articles.LoadingEnabled = False

        Me.FilteredXpoArticoli = xpc

        Me.ArticlesGrid.DataSource = FilteredXpoArticoli
    End Sub

    Private Sub frmRicercaArticoli_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Queued with BeginInvoke so the focus change runs after the form finishes its own show
        ' processing, which could otherwise take focus away from the search box.
        BeginInvoke(New MethodInvoker(Sub()
                                          Me.FormLayout.FocusHelper.FocusElement(Me.SearchItem, True)
                                      End Sub))

    End Sub

#Region "search"

    Private Sub SearchTextEdit_EditValueChanged(sender As Object, e As EventArgs) Handles SearchTextEdit.EditValueChanged
        ' Re-runs the grid's find filter on every edit, so the visible rows always match the
        ' current text.
        ArticlesView.ApplyFindFilter(SearchTextEdit.Text)

    End Sub

    Private Sub FindControlKeyDown(sender As Object, e As KeyEventArgs) Handles SearchTextEdit.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If ArticlesView.GetFocusedRow Is Nothing Then
                    Exit Sub
                Else
                    ' Writes the backing fields of the ReadOnly auto-properties, the only way to
                    ' set them from inside the class; DirectCast throws if the row is not a
                    ' dbInventario.articolo.
                    _idArticolo = DirectCast(ArticlesView.GetFocusedRow, dbInventario.articolo).idArticolo
                    _gid = DirectCast(ArticlesView.GetFocusedRow, dbInventario.articolo).gid
                    ' Setting DialogResult on a modal form closes it and returns this value from
                    ' ShowDialog.
                    Me.DialogResult = DialogResult.OK
                    e.Handled = True
                End If

            Case Keys.Escape
                ' Escape returns Abort rather than Cancel and leaves any previously stored
                ' selection untouched.
                Me.DialogResult = Windows.Forms.DialogResult.Abort
                Exit Sub

            Case Keys.PageUp
                Dim currGrid As GridViewInfo = ArticlesView.GetViewInfo
                Dim currRow = currGrid.RowsInfo
                ' Pages by the rendered row count minus two, so one page keeps some overlap: with
                ' 12 rows in RowsInfo, the focus moves up 10.
                ArticlesView.MoveBy(-(currRow.Count - 2))
                e.Handled = True
            Case Keys.PageDown
                Dim currGrid As GridViewInfo = ArticlesView.GetViewInfo
                Dim currRow = currGrid.RowsInfo
                ArticlesView.MoveBy(currRow.Count - 2)
                e.Handled = True
            Case Keys.Up
                ArticlesView.MovePrev()
                e.Handled = True
            Case Keys.Down
                ArticlesView.MoveNext()
                e.Handled = True

        End Select


    End Sub


#End Region

#Region "Grid"
    Private Sub ArticlesView_DoubleClick(sender As Object, e As EventArgs) Handles ArticlesView.DoubleClick
        Dim pt As Point = ArticlesView.GridControl.PointToClient(Control.MousePosition)
        Dim info As GridHitInfo
        info = ArticlesView.CalcHitInfo(pt)
        ' Only double-clicks on an article's row pick it; headers, empty space, group rows and the
        ' auto-filter row (no article behind them) are ignored.
        If (info.InRow OrElse info.InRowCell) AndAlso ArticlesView.GetRow(info.RowHandle) IsNot Nothing Then
            _idArticolo = DirectCast(ArticlesView.GetRow(info.RowHandle), dbInventario.articolo).idArticolo
            _gid = DirectCast(ArticlesView.GetRow(info.RowHandle), dbInventario.articolo).gid
            Me.DialogResult = Windows.Forms.DialogResult.OK

        End If
    End Sub

    ''' <summary>
    ''' Repeats the SearchTextEdit key handling, so both boxes give the same keyboard navigation and
    ''' selection.
    ''' </summary>
    Private Sub QuickSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles QuickSearch.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If ArticlesView.GetFocusedRow Is Nothing Then
                    Exit Sub
                Else
                    _idArticolo = DirectCast(ArticlesView.GetFocusedRow, dbInventario.articolo).idArticolo
                    _gid = DirectCast(ArticlesView.GetFocusedRow, dbInventario.articolo).gid
                    Me.DialogResult = DialogResult.OK
                    e.Handled = True
                End If
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.Abort
            Case Keys.PageUp
                Dim currGrid As GridViewInfo = ArticlesView.GetViewInfo
                Dim currRow = currGrid.RowsInfo
                ArticlesView.MoveBy(-(currRow.Count - 2))
                e.Handled = True
            Case Keys.PageDown
                Dim currGrid As GridViewInfo = ArticlesView.GetViewInfo
                Dim currRow = currGrid.RowsInfo
                ArticlesView.MoveBy(currRow.Count - 2)
                e.Handled = True
            Case Keys.Up
                ArticlesView.MovePrev()
                e.Handled = True
            Case Keys.Down
                ArticlesView.MoveNext()
                e.Handled = True

        End Select
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Me.ArticlesView.GetFocusedRow IsNot Nothing Then
            _idArticolo = DirectCast(ArticlesView.GetFocusedRow, dbInventario.articolo).idArticolo
            _gid = DirectCast(ArticlesView.GetFocusedRow, dbInventario.articolo).gid
            Me.DialogResult = DialogResult.OK
        Else
            ' Pressing OK with no focused row closes with Abort instead of OK.
            Me.DialogResult = DialogResult.Abort
        End If
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        ' Clears the selection so a caller that ignores DialogResult still sees nothing picked;
        ' Nothing becomes Guid.Empty for gid.
        _idArticolo = Nothing
        _gid = Nothing
        Me.DialogResult = DialogResult.Cancel
    End Sub


#End Region

    ''' <summary>
    ''' Stays Nothing, and gid stays Guid.Empty, until a row is picked.
    ''' </summary>
    Public ReadOnly Property idArticolo As String
    Public ReadOnly Property gid As Guid = Guid.Empty
End Class
