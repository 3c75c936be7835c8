' Stand-in for DevExpress lookup editors (outside code that can't be had): values looked up in a list by ValueMember, shown by DisplayMember.

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>Reading a lookup's DataSource: rows, their members, and the row that holds a value.</summary>
    Friend Module LookUpData

        Function Rows(ByVal dataSource As Object) As IEnumerable(Of Object)
            Return CType(dataSource, IEnumerable).Cast(Of Object)()
        End Function

        Function Member(ByVal obj As Object, ByVal name As String) As Object
            If obj Is Nothing Then Return Nothing
            Dim pd As PropertyDescriptor = TypeDescriptor.GetProperties(obj).Find(name, True)
            Return If(pd Is Nothing, Nothing, pd.GetValue(obj))
        End Function

        ''' <summary>The row whose ValueMember equals value.</summary>
        Function FindRow(ByVal dataSource As Object, ByVal valueMember As String, ByVal value As Object) As Object
            If value Is Nothing Then Return Nothing
            Return Rows(dataSource).FirstOrDefault(Function(row) Equals(Member(row, valueMember), value))
        End Function

        Function TextOf(ByVal row As Object, ByVal displayMember As String) As String
            Dim v As Object = Member(row, displayMember)
            Return If(v Is Nothing, "", v.ToString())
        End Function
    End Module

    ''' <summary>A grid cell editor that shows, for the cell's value, the DisplayMember of the matching DataSource row.</summary>
    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemButtonEdit

        Public ReadOnly Property Columns As New List(Of DevExpress.XtraEditors.Controls.LookUpColumnInfo)
        Public Property DataSource As Object
        Public Property DisplayMember As String = ""
        Public Property ValueMember As String = ""
        Public Property NullText As String = ""

        Private _index As Dictionary(Of Object, Object)
        Private _indexedSource As Object

        Friend Function GetDisplayText(ByVal value As Object) As String
            If value Is Nothing Then Return NullText
            Dim row As Object = Nothing
            Return If(RowIndex().TryGetValue(value, row), LookUpData.TextOf(row, DisplayMember), "")
        End Function

        ''' <summary>The rows by their ValueMember, kept until the DataSource changes.</summary>
        Private Function RowIndex() As Dictionary(Of Object, Object)
            If _index IsNot Nothing AndAlso _indexedSource Is DataSource Then Return _index
            Dim old As IBindingList = TryCast(_indexedSource, IBindingList)
            If old IsNot Nothing Then RemoveHandler old.ListChanged, AddressOf SourceChanged
            _indexedSource = DataSource
            Dim bl As IBindingList = TryCast(DataSource, IBindingList)
            If bl IsNot Nothing Then AddHandler bl.ListChanged, AddressOf SourceChanged
            _index = New Dictionary(Of Object, Object)
            For Each row As Object In LookUpData.Rows(DataSource)
                Dim key As Object = LookUpData.Member(row, ValueMember)
                If key IsNot Nothing AndAlso Not _index.ContainsKey(key) Then _index(key) = row
            Next
            Return _index
        End Function

        Private Sub SourceChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            _index = Nothing
        End Sub

        Friend Function DisplayTexts() As IEnumerable(Of String)
            Return LookUpData.Rows(DataSource).Select(Function(row) LookUpData.TextOf(row, DisplayMember))
        End Function

        ''' <summary>The ValueMember of the first row showing text; Nothing for no row or an empty text.</summary>
        Friend Function ValueOfText(ByVal text As String) As Object
            If String.IsNullOrEmpty(text) Then Return Nothing
            Return LookUpData.Member(LookUpData.Rows(DataSource).FirstOrDefault(Function(row) LookUpData.TextOf(row, DisplayMember) = text), ValueMember)
        End Function
    End Class

    ''' <summary>Settings of a GridLookUpEdit: its rows, members, and the view its popup shows them in.</summary>
    Public Class RepositoryItemGridLookUpEdit
        Inherits RepositoryItemButtonEdit

        Public Property DataSource As Object
        Public Property DisplayMember As String = ""
        Public Property ValueMember As String = ""
        Public Property PopupView As DevExpress.XtraGrid.Views.Grid.GridView
        Public Property PopupFormSize As Size
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>
    ''' A button edit whose button drops down a grid of Properties.DataSource rows; picking a row sets
    ''' EditValue to its ValueMember and the text to its DisplayMember.
    ''' </summary>
    Public Class GridLookUpEdit
        Inherits ButtonEdit

        Private _value As Object
        Private _showing As Boolean
        Private _popup As Form

        Public Event QueryPopUp As CancelEventHandler

        Public Sub New()
            AddHandler ButtonClick, AddressOf OnButtonPressed
            For Each box In Controls.OfType(Of TextBoxMaskBox)()
                box.ReadOnly = True
                box.BackColor = SystemColors.Window
            Next
        End Sub

        Protected Overrides Function CreateProperties() As Repository.RepositoryItem
            Return New Repository.RepositoryItemGridLookUpEdit()
        End Function

        Public Shadows ReadOnly Property Properties As Repository.RepositoryItemGridLookUpEdit
            Get
                Return CType(MyBase.Properties, Repository.RepositoryItemGridLookUpEdit)
            End Get
        End Property

        ''' <summary>The ValueMember of the chosen row; the box shows that row's DisplayMember.</summary>
        Public Overrides Property EditValue As Object
            Get
                Return _value
            End Get
            Set(ByVal value As Object)
                _value = value
                MyBase.EditValue = value
                Dim row As Object = Repository.LookUpData.FindRow(Properties.DataSource, Properties.ValueMember, value)
                _showing = True
                Try
                    Text = If(row Is Nothing, "", Repository.LookUpData.TextOf(row, Properties.DisplayMember))
                Finally
                    _showing = False
                End Try
            End Set
        End Property

        ' Showing the display text is no change of value.
        Protected Overrides Sub OnEditValueChanged()
            If Not _showing Then MyBase.OnEditValueChanged()
        End Sub

        Private Sub OnButtonPressed(ByVal sender As Object, ByVal e As Controls.ButtonPressedEventArgs)
            ShowPopup()
        End Sub

        ''' <summary>
        ''' Takes the focus (so the control left is validated now, not after the pick), raises QueryPopUp,
        ''' then shows the rows under the editor in PopupView's columns.
        ''' </summary>
        Public Sub ShowPopup()
            Focus()
            Dim q As New CancelEventArgs()
            RaiseEvent QueryPopUp(Me, q)
            If q.Cancel Then Exit Sub
            ClosePopup()
            Dim p As Repository.RepositoryItemGridLookUpEdit = Properties
            Dim view As DevExpress.XtraGrid.Views.Grid.GridView = p.PopupView
            Dim grid As New DevExpress.XtraGrid.GridControl With {.Dock = DockStyle.Fill, .PickOnly = True, .MainView = view, .DataSource = p.DataSource}
            _popup = New Form With {.FormBorderStyle = FormBorderStyle.None, .ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual}
            _popup.Controls.Add(grid)
            Dim size As New Size(If(p.PopupFormSize.Width > 0, p.PopupFormSize.Width, Width), If(p.PopupFormSize.Height > 0, p.PopupFormSize.Height, 250))
            _popup.Bounds = New Rectangle(PointToScreen(New Point(0, Height)), size)
            AddHandler grid.CellClick, Sub(s As Object, ce As DataGridViewCellEventArgs)
                                           If ce.RowIndex >= 0 Then Pick(view.GetRow(ce.RowIndex))
                                       End Sub
            AddHandler grid.KeyDown, Sub(s As Object, ke As KeyEventArgs)
                                         If ke.KeyCode = Keys.Enter Then
                                             Pick(view.GetFocusedRow())
                                             ke.Handled = True
                                         ElseIf ke.KeyCode = Keys.Escape Then
                                             ClosePopup()
                                             ke.Handled = True
                                         End If
                                     End Sub
            AddHandler _popup.Deactivate, Sub() ClosePopup()
            _popup.Show(FindForm())
            Dim current As Object = Repository.LookUpData.FindRow(p.DataSource, p.ValueMember, _value)
            For i As Integer = 0 To view.RowCount - 1
                If view.GetRow(i) Is current Then view.FocusedRowHandle = i
            Next
            grid.Focus()
        End Sub

        Private Sub ClosePopup()
            If _popup Is Nothing Then Exit Sub
            Dim f As Form = _popup
            _popup = Nothing
            f.Close()
            f.Dispose()
        End Sub

        Private Sub Pick(ByVal row As Object)
            If row Is Nothing Then Exit Sub
            ClosePopup()
            EditValue = Repository.LookUpData.Member(row, Properties.ValueMember)
            Focus()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then ClosePopup()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
