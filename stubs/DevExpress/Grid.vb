' Stand-in for DevExpress XtraGrid (outside code that can't be had): a DataGridView in virtual mode that shows its view's rows.

Namespace DevExpress.XtraGrid

    ''' <summary>
    ''' The grid: a DataGridView whose rows and columns come from MainView (a GridView). The view reads
    ''' DataSource (any list; IBindingList change notification refreshes it), filters and sorts it.
    ''' </summary>
    Public Class GridControl
        Inherits DataGridView
        Implements ISupportInitialize

        Private _dataSource As Object
        Private _mainView As Views.Base.BaseView
        Private _syncing As Boolean
        Friend Initializing As Boolean

        ''' <summary>Set for the grid of a lookup popup: rows are picked, never edited.</summary>
        Friend Property PickOnly As Boolean

        Public ReadOnly Property RepositoryItems As New List(Of DevExpress.XtraEditors.Repository.RepositoryItem)
        Public ReadOnly Property ViewCollection As New List(Of Views.Base.BaseView)

        Public Sub New()
            VirtualMode = True
            AutoGenerateColumns = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            RowHeadersVisible = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            MultiSelect = False
            AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            BackgroundColor = SystemColors.Window
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
        End Sub

        Public Shadows Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                Dim old As IBindingList = TryCast(_dataSource, IBindingList)
                If old IsNot Nothing Then RemoveHandler old.ListChanged, AddressOf SourceListChanged
                _dataSource = value
                Dim bl As IBindingList = TryCast(value, IBindingList)
                If bl IsNot Nothing Then AddHandler bl.ListChanged, AddressOf SourceListChanged
                If View IsNot Nothing Then View.DataSourceChanged()
            End Set
        End Property

        Public Property MainView As Views.Base.BaseView
            Get
                Return _mainView
            End Get
            Set(ByVal value As Views.Base.BaseView)
                _mainView = value
                If value IsNot Nothing AndAlso value.GridControl IsNot Me Then value.GridControl = Me
                If View IsNot Nothing Then View.DataSourceChanged()
            End Set
        End Property

        Private ReadOnly Property View As Views.Grid.GridView
            Get
                Return TryCast(_mainView, Views.Grid.GridView)
            End Get
        End Property

        Private Sub SourceListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            If View IsNot Nothing Then View.DataChanged()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            Initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Initializing = False
            If View IsNot Nothing Then View.DataSourceChanged()
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If View IsNot Nothing Then View.UpdateGrid()
        End Sub

        ''' <summary>Rebuilds the grid's columns from the view's visible columns.</summary>
        Friend Sub SyncColumns(ByVal v As Views.Grid.GridView)
            _syncing = True
            Try
                RowCount = 0
                Columns.Clear()
                For Each gc As DevExpress.XtraGrid.Columns.GridColumn In v.VisibleColumns()
                    Dim dc As DataGridViewColumn
                    Dim lookup As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit = TryCast(gc.ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit)
                    If lookup IsNot Nothing AndAlso v.IsEditable AndAlso Not PickOnly Then
                        dc = New DataGridViewComboBoxColumn With {.DisplayStyle = DataGridViewComboBoxDisplayStyle.DropDownButton}
                    Else
                        dc = New DataGridViewTextBoxColumn()
                    End If
                    dc.HeaderText = If(String.IsNullOrEmpty(gc.Caption), gc.FieldName, gc.Caption)
                    dc.Name = gc.FieldName
                    dc.Tag = gc
                    dc.FillWeight = If(gc.Width > 0, gc.Width, 75)
                    ' Programmatic mode with no header-click handling means that a click on a
                    ' header never sorts here, whereas a DevExpress GridView sorts by a clicked
                    ' header by default.
                    dc.SortMode = DataGridViewColumnSortMode.Programmatic
                    Columns.Add(dc)
                Next
                For Each si As DevExpress.XtraGrid.Columns.GridColumnSortInfo In v.SortInfo
                    For Each dc As DataGridViewColumn In Columns
                        If dc.Tag Is si.Column Then
                            dc.HeaderCell.SortGlyphDirection = If(si.SortOrder = DevExpress.Data.ColumnSortOrder.Descending, SortOrder.Descending, SortOrder.Ascending)
                        End If
                    Next
                Next
                [ReadOnly] = PickOnly OrElse Not v.IsEditable
                If v.Appearance.Row.Options.UseFont Then
                    DefaultCellStyle.Font = v.Appearance.Row.Font
                    RowTemplate.Height = v.Appearance.Row.Font.Height + 8
                End If
                If v.Appearance.HeaderPanel.Options.UseFont Then
                    ColumnHeadersDefaultCellStyle.Font = v.Appearance.HeaderPanel.Font
                End If
            Finally
                _syncing = False
            End Try
        End Sub

        ''' <summary>Shows the view's row count and its focused row.</summary>
        Friend Sub SyncRows(ByVal v As Views.Grid.GridView)
            _syncing = True
            Try
                Dim n As Integer = If(ColumnCount > 0, v.RowCount, 0)
                If RowCount <> n Then RowCount = n
                RefreshLookupItems()
                SyncFocus(v)
                Invalidate()
            Finally
                _syncing = False
            End Try
        End Sub

        Friend Sub SyncFocus(ByVal v As Views.Grid.GridView)
            Dim was As Boolean = _syncing
            _syncing = True
            Try
                Dim h As Integer = v.FocusedRowHandle
                If h >= 0 AndAlso h < RowCount AndAlso ColumnCount > 0 Then
                    Dim col As Integer = If(CurrentCell IsNot Nothing, CurrentCell.ColumnIndex, 0)
                    If CurrentCell Is Nothing OrElse CurrentCell.RowIndex <> h Then CurrentCell = Rows(h).Cells(col)
                ElseIf CurrentCell IsNot Nothing AndAlso RowCount = 0 Then
                    CurrentCell = Nothing
                End If
            Finally
                _syncing = was
            End Try
        End Sub

        ''' <summary>Fills each lookup combo column with the NullText and the display texts of its DataSource.</summary>
        Private Sub RefreshLookupItems()
            For Each dc As DataGridViewColumn In Columns
                Dim combo As DataGridViewComboBoxColumn = TryCast(dc, DataGridViewComboBoxColumn)
                If combo Is Nothing Then Continue For
                Dim lookup As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit = CType(CType(dc.Tag, DevExpress.XtraGrid.Columns.GridColumn).ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit)
                Dim texts As New List(Of String) From {lookup.NullText}
                texts.AddRange(lookup.DisplayTexts().Except(texts))
                If Not combo.Items.Cast(Of Object)().SequenceEqual(texts) Then
                    combo.Items.Clear()
                    combo.Items.AddRange(texts.ToArray())
                End If
            Next
        End Sub

        Protected Overrides Sub OnCellValueNeeded(ByVal e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValueNeeded(e)
            If View Is Nothing OrElse e.ColumnIndex < 0 Then Exit Sub
            Dim gc As DevExpress.XtraGrid.Columns.GridColumn = TryCast(Columns(e.ColumnIndex).Tag, DevExpress.XtraGrid.Columns.GridColumn)
            Dim row As Object = View.RowAt(e.RowIndex)
            If gc Is Nothing OrElse row Is Nothing Then Exit Sub
            Dim text As String = View.GetDisplayText(row, gc)
            Dim combo As DataGridViewComboBoxColumn = TryCast(Columns(e.ColumnIndex), DataGridViewComboBoxColumn)
            If combo IsNot Nothing AndAlso Not combo.Items.Contains(text) Then RefreshLookupItems()
            e.Value = text
        End Sub

        Protected Overrides Sub OnCellValuePushed(ByVal e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValuePushed(e)
            If View Is Nothing OrElse e.ColumnIndex < 0 Then Exit Sub
            Dim gc As DevExpress.XtraGrid.Columns.GridColumn = TryCast(Columns(e.ColumnIndex).Tag, DevExpress.XtraGrid.Columns.GridColumn)
            Dim row As Object = View.RowAt(e.RowIndex)
            If gc IsNot Nothing AndAlso row IsNot Nothing Then View.SetCellText(row, gc, If(e.Value Is Nothing, "", e.Value.ToString()))
        End Sub

        ' A click on a lookup cell opens its list; a pick is stored as soon as it is made.
        Protected Overrides Sub OnCellClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellClick(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse [ReadOnly] OrElse Not TypeOf Columns(e.ColumnIndex) Is DataGridViewComboBoxColumn Then Exit Sub
            If BeginEdit(True) AndAlso TypeOf EditingControl Is ComboBox Then CType(EditingControl, ComboBox).DroppedDown = True
        End Sub

        Protected Overrides Sub OnCurrentCellDirtyStateChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellDirtyStateChanged(e)
            If IsCurrentCellDirty AndAlso TypeOf CurrentCell Is DataGridViewComboBoxCell Then CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If Not _syncing AndAlso View IsNot Nothing AndAlso CurrentCell IsNot Nothing Then View.SetFocusedFromGrid(CurrentCell.RowIndex)
        End Sub

        Protected Overrides Sub OnDataError(ByVal displayErrorDialogIfNoHandler As Boolean, ByVal e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            If View IsNot Nothing Then View.RaiseDoubleClick(e)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                Dim bl As IBindingList = TryCast(_dataSource, IBindingList)
                If bl IsNot Nothing Then RemoveHandler bl.ListChanged, AddressOf SourceListChanged
                If _mainView IsNot Nothing AndAlso _mainView.GridControl Is Me Then _mainView.GridControl = Nothing
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private _grid As GridControl

        Public Property Name As String = ""

        Public Property GridControl As GridControl
            Get
                Return _grid
            End Get
            Set(ByVal value As GridControl)
                _grid = value
                If value IsNot Nothing AndAlso value.MainView IsNot Me Then value.MainView = Me
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum DrawFocusRectStyle
        RowFocus
    End Enum

    Public Class GridViewAppearances
        Public ReadOnly Property HeaderPanel As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property Row As New DevExpress.Utils.AppearanceObject
    End Class

    Public Class GridOptionsBehavior
        Public Property AllowAddRows As DevExpress.Utils.DefaultBoolean
        Public Property AllowDeleteRows As DevExpress.Utils.DefaultBoolean
        Public Property Editable As Boolean = True
        Public Property [ReadOnly] As Boolean
    End Class

    Public Class GridOptionsDetail
        Public Property EnableMasterViewMode As Boolean = True
    End Class

    Public Class GridOptionsSelection
        Public Property EnableAppearanceFocusedCell As Boolean = True
    End Class

    Public Class GridOptionsView
        ''' <summary>
        ''' Only stored: this grid never shows a group panel, while DevExpress's GridView shows one
        ''' above the headers whenever this is True, which is its default.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean = True
        ''' <summary>
        ''' Only stored: no auto-filter row appears when this is set, unlike DevExpress, which adds
        ''' a filter row under the headers.
        ''' </summary>
        Public Property ShowAutoFilterRow As Boolean
        Public Property HeaderFilterButtonShowMode As DevExpress.XtraEditors.Controls.FilterButtonShowMode
    End Class

    ''' <summary>
    ''' The rows of the grid's DataSource that pass the find and column filters, sorted by SortInfo;
    ''' a row handle is a row's index among them.
    ''' </summary>
    Public Class GridView
        Inherits Base.BaseView

        Private Const InvalidRowHandle As Integer = -2147483648
        Private _rows As New List(Of Object)
        Private _rowsDirty As Boolean = True
        Private _colsDirty As Boolean = True
        Private _focused As Integer = InvalidRowHandle
        Private _findText As String = ""
        Private _filterColumn As DevExpress.XtraGrid.Columns.GridColumn
        Private _filterText As String = ""

        Public Event DoubleClick As EventHandler

        Public Sub New()
            Columns = New DevExpress.XtraGrid.Columns.GridColumnCollection(Me)
        End Sub

        Public ReadOnly Property Columns As DevExpress.XtraGrid.Columns.GridColumnCollection
        ''' <summary>
        ''' A plain list: adding or removing entries after the grid is shown does not re-sort until
        ''' the data or the columns next change, whereas DevExpress re-sorts on each change to
        ''' SortInfo.
        ''' </summary>
        Public ReadOnly Property SortInfo As New List(Of DevExpress.XtraGrid.Columns.GridColumnSortInfo)
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsDetail As New GridOptionsDetail
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public Property FocusRectStyle As DrawFocusRectStyle

        Friend ReadOnly Property IsEditable As Boolean
            Get
                Return OptionsBehavior.Editable AndAlso Not OptionsBehavior.ReadOnly
            End Get
        End Property

        Private ReadOnly Property Live As Boolean
            Get
                Return GridControl IsNot Nothing AndAlso Not GridControl.Initializing AndAlso GridControl.IsHandleCreated
            End Get
        End Property

        ''' <summary>New data source (or grid): columns are made for every property when none are defined.</summary>
        Friend Sub DataSourceChanged()
            If GridControl IsNot Nothing AndAlso Not GridControl.Initializing AndAlso Columns.Count = 0 AndAlso GridControl.DataSource IsNot Nothing Then PopulateColumns()
            ColumnsChanged()
        End Sub

        Friend Sub DataChanged()
            _rowsDirty = True
            If Live Then UpdateGrid()
        End Sub

        Friend Sub ColumnsChanged()
            _colsDirty = True
            _rowsDirty = True
            If Live Then UpdateGrid()
        End Sub

        Private Sub PopulateColumns()
            Dim props As PropertyDescriptorCollection = ListBindingHelper.GetListItemProperties(GridControl.DataSource)
            For Each pd As PropertyDescriptor In props
                Columns.Add(New DevExpress.XtraGrid.Columns.GridColumn With {.FieldName = pd.Name, .Caption = pd.Name, .Name = "col" & pd.Name, .VisibleIndex = Columns.Count})
            Next
        End Sub

        ''' <summary>Brings rows and columns up to date, and the grid with them.</summary>
        Friend Sub UpdateGrid()
            If GridControl Is Nothing OrElse GridControl.Initializing Then Exit Sub
            If _colsDirty Then
                _colsDirty = False
                GridControl.SyncColumns(Me)
                _rowsDirty = True
            End If
            If _rowsDirty Then
                _rowsDirty = False
                BuildRows()
                GridControl.SyncRows(Me)
            End If
        End Sub

        Private Sub BuildRows()
            Dim focusedRow As Object = RowAt(_focused)
            Dim rows As New List(Of Object)
            ' A source that is only an IListSource, such as a DataTable, is not an IEnumerable, so
            ' it yields no rows here, whereas DevExpress's grid shows the rows of the list it
            ' supplies.
            Dim src As IEnumerable = TryCast(GridControl.DataSource, IEnumerable)
            If src IsNot Nothing Then
                For Each o As Object In src
                    If Passes(o) Then rows.Add(o)
                Next
            End If
            Dim sorted As IOrderedEnumerable(Of Object) = Nothing
            For Each si As DevExpress.XtraGrid.Columns.GridColumnSortInfo In SortInfo
                If si.Column Is Nothing OrElse si.SortOrder = DevExpress.Data.ColumnSortOrder.None Then Continue For
                Dim col As DevExpress.XtraGrid.Columns.GridColumn = si.Column
                Dim key As Func(Of Object, Object) = Function(o As Object) GetValue(o, col)
                Dim desc As Boolean = si.SortOrder = DevExpress.Data.ColumnSortOrder.Descending
                If sorted Is Nothing Then
                    sorted = If(desc, rows.OrderByDescending(key, ValueComparer.Instance), rows.OrderBy(key, ValueComparer.Instance))
                Else
                    sorted = If(desc, sorted.ThenByDescending(key, ValueComparer.Instance), sorted.ThenBy(key, ValueComparer.Instance))
                End If
            Next
            _rows = If(sorted Is Nothing, rows, sorted.ToList())
            If _rows.Count = 0 Then
                _focused = InvalidRowHandle
            Else
                Dim i As Integer = If(focusedRow Is Nothing, -1, _rows.IndexOf(focusedRow))
                If i >= 0 Then
                    _focused = i
                ElseIf _focused < 0 Then
                    _focused = 0
                Else
                    _focused = Math.Min(_focused, _rows.Count - 1)
                End If
            End If
        End Sub

        Private Function Passes(ByVal row As Object) As Boolean
            If _filterColumn IsNot Nothing AndAlso _filterText <> "" Then
                If GetDisplayText(row, _filterColumn).IndexOf(_filterText, StringComparison.CurrentCultureIgnoreCase) < 0 Then Return False
            End If
            If _findText <> "" Then
                For Each c As DevExpress.XtraGrid.Columns.GridColumn In VisibleColumns()
                    If GetDisplayText(row, c).IndexOf(_findText, StringComparison.CurrentCultureIgnoreCase) >= 0 Then Return True
                Next
                Return False
            End If
            Return True
        End Function

        Friend Function VisibleColumns() As List(Of DevExpress.XtraGrid.Columns.GridColumn)
            Return Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
        End Function

        Friend Function RowAt(ByVal handle As Integer) As Object
            If handle >= 0 AndAlso handle < _rows.Count Then Return _rows(handle)
            Return Nothing
        End Function

        Private Shared Function FindProperty(ByVal row As Object, ByVal fieldName As String) As PropertyDescriptor
            Return TypeDescriptor.GetProperties(row).Find(fieldName, True)
        End Function

        Friend Function GetValue(ByVal row As Object, ByVal column As DevExpress.XtraGrid.Columns.GridColumn) As Object
            Dim pd As PropertyDescriptor = FindProperty(row, column.FieldName)
            Return If(pd Is Nothing, Nothing, pd.GetValue(row))
        End Function

        ''' <summary>The cell's text: a lookup editor's display text, else the value in the column's display format.</summary>
        Friend Function GetDisplayText(ByVal row As Object, ByVal column As DevExpress.XtraGrid.Columns.GridColumn) As String
            Dim v As Object = GetValue(row, column)
            Dim lookup As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit = TryCast(column.ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit)
            If lookup IsNot Nothing Then Return lookup.GetDisplayText(v)
            If v Is Nothing Then Return ""
            Dim fs As String = column.DisplayFormat.FormatString
            If Not String.IsNullOrEmpty(fs) Then
                If fs.Contains("{") Then Return String.Format(fs, v)
                If TypeOf v Is IFormattable Then Return CType(v, IFormattable).ToString(fs, Nothing)
            End If
            Return v.ToString()
        End Function

        ''' <summary>Stores text typed or picked in a cell into the row's property.</summary>
        Friend Sub SetCellText(ByVal row As Object, ByVal column As DevExpress.XtraGrid.Columns.GridColumn, ByVal text As String)
            Dim pd As PropertyDescriptor = FindProperty(row, column.FieldName)
            If pd Is Nothing OrElse pd.IsReadOnly Then Exit Sub
            Dim value As Object
            Dim lookup As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit = TryCast(column.ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit)
            If lookup IsNot Nothing Then
                value = lookup.ValueOfText(text)
            ElseIf pd.PropertyType Is GetType(String) Then
                value = text
            ElseIf text = "" Then
                value = Nothing
            Else
                Try
                    value = pd.Converter.ConvertFromString(text)
                Catch ex As Exception
                    Exit Sub
                End Try
            End If
            pd.SetValue(row, value)
        End Sub

        Friend Sub SetFocusedFromGrid(ByVal handle As Integer)
            _focused = handle
        End Sub

        Friend Sub RaiseDoubleClick(ByVal e As EventArgs)
            RaiseEvent DoubleClick(Me, e)
        End Sub

        Private Sub EnsureRows()
            If GridControl IsNot Nothing AndAlso (_rowsDirty OrElse _colsDirty) Then UpdateGrid()
        End Sub

        ''' <summary>Number of rows shown (after filters).</summary>
        Public ReadOnly Property RowCount As Integer
            Get
                EnsureRows()
                Return _rows.Count
            End Get
        End Property

        Public Property FocusedRowHandle As Integer
            Get
                EnsureRows()
                Return _focused
            End Get
            Set(ByVal value As Integer)
                EnsureRows()
                If value >= 0 AndAlso value < _rows.Count Then
                    _focused = value
                    If GridControl IsNot Nothing Then GridControl.SyncFocus(Me)
                End If
            End Set
        End Property

        Public Function GetRow(ByVal rowHandle As Integer) As Object
            EnsureRows()
            Return RowAt(rowHandle)
        End Function

        Public Function GetFocusedRow() As Object
            Return GetRow(FocusedRowHandle)
        End Function

        Public Sub MoveFirst()
            FocusedRowHandle = 0
        End Sub

        Public Sub MoveNext()
            MoveBy(1)
        End Sub

        Public Sub MovePrev()
            MoveBy(-1)
        End Sub

        Public Sub MoveBy(ByVal delta As Integer)
            EnsureRows()
            If _rows.Count = 0 Then Exit Sub
            Dim start As Integer = If(_focused < 0, 0, _focused)
            FocusedRowHandle = Math.Max(0, Math.Min(_rows.Count - 1, start + delta))
        End Sub

        ''' <summary>Keeps the rows where some visible column's text contains text (any case); empty shows all.</summary>
        Public Sub ApplyFindFilter(ByVal text As String)
            _findText = text
            DataChanged()
            EnsureRows()
        End Sub

        ''' <summary>
        ''' Asks for a column and a text; the rows kept are those whose text in that column contains it.
        ''' An empty text clears the filter. The column offered first is column when it belongs here.
        ''' </summary>
        Public Sub ShowFilterEditor(ByVal column As DevExpress.XtraGrid.Columns.GridColumn)
            Dim cols As List(Of DevExpress.XtraGrid.Columns.GridColumn) = VisibleColumns()
            Dim first As DevExpress.XtraGrid.Columns.GridColumn = If(_filterColumn, If(cols.Contains(column), column, cols(0)))
            Using f As New FilterEditorForm(cols, first, _filterText)
                If f.ShowDialog(GridControl.FindForm()) = DialogResult.OK Then
                    _filterText = f.ValueBox.Text
                    _filterColumn = If(_filterText = "", Nothing, cols(f.ColumnBox.SelectedIndex))
                    DataChanged()
                End If
            End Using
        End Sub

        Public Function CalcHitInfo(ByVal pt As Point) As ViewInfo.GridHitInfo
            Dim info As New ViewInfo.GridHitInfo()
            Dim h As DataGridView.HitTestInfo = GridControl.HitTest(pt.X, pt.Y)
            If h.RowIndex >= 0 AndAlso h.Type = DataGridViewHitTestType.Cell Then
                info.InRow = True
                info.InRowCell = True
                info.RowHandle = h.RowIndex
            End If
            Return info
        End Function

        Public Function GetViewInfo() As ViewInfo.GridViewInfo
            Dim info As New ViewInfo.GridViewInfo()
            Dim first As Integer = Math.Max(0, GridControl.FirstDisplayedScrollingRowIndex)
            For i As Integer = first To Math.Min(GridControl.RowCount, first + GridControl.DisplayedRowCount(True)) - 1
                info.RowsInfo.Add(i)
            Next
            Return info
        End Function
    End Class

    ''' <summary>Orders cell values: empty first, then by IComparable, else by text.</summary>
    Friend Class ValueComparer
        Implements IComparer(Of Object)

        Public Shared ReadOnly Instance As New ValueComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer(Of Object).Compare
            If x Is Nothing Then Return If(y Is Nothing, 0, -1)
            If y Is Nothing Then Return 1
            If x.GetType() Is y.GetType() AndAlso TypeOf x Is IComparable Then Return CType(x, IComparable).CompareTo(y)
            Return String.Compare(x.ToString(), y.ToString(), StringComparison.CurrentCulture)
        End Function
    End Class

    ''' <summary>The filter dialog of ShowFilterEditor: a column, a text, OK and Cancel.</summary>
    Public Class FilterEditorForm
        Inherits Form

        Public ReadOnly Property ColumnBox As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(12, 12), .Width = 300}
        Public ReadOnly Property ValueBox As New TextBox With {.Location = New Point(12, 44), .Width = 300}

        Friend Sub New(ByVal cols As List(Of DevExpress.XtraGrid.Columns.GridColumn), ByVal first As DevExpress.XtraGrid.Columns.GridColumn, ByVal text As String)
            Me.Text = "Filtro"
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterParent
            MinimizeBox = False
            MaximizeBox = False
            ShowInTaskbar = False
            ClientSize = New Size(324, 116)
            For Each c As DevExpress.XtraGrid.Columns.GridColumn In cols
                ColumnBox.Items.Add(If(String.IsNullOrEmpty(c.Caption), c.FieldName, c.Caption))
            Next
            ColumnBox.SelectedIndex = cols.IndexOf(first)
            ValueBox.Text = text
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(156, 80), .Width = 75}
            Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(237, 80), .Width = 75}
            Controls.AddRange(New Control() {ColumnBox, ValueBox, ok, cancel})
            AcceptButton = ok
            CancelButton = cancel
            ActiveControl = ValueBox
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo

    Public Class GridHitInfo
        Public Property InRow As Boolean
        Public Property InRowCell As Boolean
        Public Property RowHandle As Integer = -2147483648
    End Class

    Public Class GridViewInfo
        ''' <summary>The handles of the rows in view.</summary>
        Public ReadOnly Property RowsInfo As New List(Of Integer)
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        ''' <summary>
        ''' Only stored: SyncColumns never reads it, so the column's cells stay editable, unlike
        ''' DevExpress, where this makes the column read-only.
        ''' </summary>
        Public Property [ReadOnly] As Boolean
    End Class

    ''' <summary>A column showing the property FieldName of each row (matched ignoring case).</summary>
    Public Class GridColumn
        Inherits Component

        Private _visibleIndex As Integer = -1
        Friend View As Views.Grid.GridView

        Public Property Name As String = ""
        Public ReadOnly Property DisplayFormat As New DevExpress.Utils.FormatInfo
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property Width As Integer
        Public Property ColumnEdit As DevExpress.XtraEditors.Repository.RepositoryItem

        ''' <summary>The column's place among the shown ones; -1 hides it. A change after the grid is shown rebuilds its columns.</summary>
        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(ByVal value As Integer)
                _visibleIndex = Math.Max(-1, value)
                If View IsNot Nothing Then View.ColumnsChanged()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visibleIndex >= 0
            End Get
            Set(ByVal value As Boolean)
                If value = Visible Then Exit Property
                If value Then
                    VisibleIndex = If(View Is Nothing, 0, View.Columns.Where(Function(c) c.Visible).Count())
                Else
                    VisibleIndex = -1
                End If
            End Set
        End Property
    End Class

    Public Class GridColumnCollection
        Inherits ObjectModel.Collection(Of GridColumn)

        Private ReadOnly _view As Views.Grid.GridView

        Friend Sub New(ByVal view As Views.Grid.GridView)
            _view = view
        End Sub

        Public Sub AddRange(ByVal columns As GridColumn())
            For Each c As GridColumn In columns
                Add(c)
            Next
        End Sub

        ''' <summary>The column with this FieldName, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal fieldName As String) As GridColumn
            Get
                Return Me.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridColumn)
            item.View = _view
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class GridColumnSortInfo
        Public Sub New(ByVal column As GridColumn, ByVal sortOrder As DevExpress.Data.ColumnSortOrder)
            Me.Column = column
            Me.SortOrder = sortOrder
        End Sub

        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property SortOrder As DevExpress.Data.ColumnSortOrder
    End Class

End Namespace
