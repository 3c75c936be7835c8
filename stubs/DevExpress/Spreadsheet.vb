' Stand-in for DevExpress Spreadsheet and XtraSpreadsheet (outside code that can't be had): hands on to ClosedXML, the control shows the sheet in a DataGridView.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports ClosedXML.Excel

Namespace DevExpress.Spreadsheet

    ''' <summary>A workbook with one sheet to fill and save.</summary>
    Public Class Workbook
        Implements IDisposable

        Private ReadOnly book As XLWorkbook

        Public Sub New()
            book = New XLWorkbook()
            book.AddWorksheet("Sheet1")
            Worksheets = New WorksheetCollection(book)
        End Sub

        Public ReadOnly Property Worksheets As WorksheetCollection

        ''' <summary>".csv" writes comma-separated text; any other extension an .xlsx package.</summary>
        Public Sub SaveDocument(ByVal fileName As String)
            If String.Equals(Path.GetExtension(fileName), ".csv", StringComparison.OrdinalIgnoreCase) Then
                File.WriteAllText(fileName, ToCsv(book.Worksheet(1)), New UTF8Encoding(False))
            Else
                ' Mono's package writer closes the stream it is given, and ClosedXML then still seeks it.
                Dim ms As New KeptOpenStream()
                book.SaveAs(ms)
                File.WriteAllBytes(fileName, ms.ToArray())
            End If
        End Sub

        Private Shared Function ToCsv(ByVal ws As IXLWorksheet) As String
            Dim sb As New StringBuilder()
            For r = 1 To ws.LastRowUsed().RowNumber()
                Dim fields As New List(Of String)
                For c = 1 To ws.LastColumnUsed().ColumnNumber()
                    Dim s = ws.Cell(r, c).Value.ToString(CultureInfo.InvariantCulture)
                    If s.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
                        s = """" & s.Replace("""", """""") & """"
                    End If
                    fields.Add(s)
                Next
                sb.Append(String.Join(",", fields)).Append(ControlChars.CrLf)
            Next
            Return sb.ToString()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            book.Dispose()
        End Sub
    End Class

    ''' <summary>A memory stream that stays usable after Close.</summary>
    Friend NotInheritable Class KeptOpenStream
        Inherits MemoryStream

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        End Sub
    End Class

    Public Class WorksheetCollection
        Private ReadOnly sheets As New List(Of Worksheet)

        Friend Sub New(ByVal book As XLWorkbook)
            For Each ws In book.Worksheets
                sheets.Add(New Worksheet(ws, Nothing))
            Next
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Worksheet
            Get
                Return sheets(index)
            End Get
        End Property
    End Class

    ''' <summary>A sheet; row and column indexes start at 0.</summary>
    Public Class Worksheet
        Friend ReadOnly Sheet As IXLWorksheet
        Friend ReadOnly Owner As XtraSpreadsheet.SpreadsheetControl

        Friend Sub New(ByVal sheet As IXLWorksheet, ByVal owner As XtraSpreadsheet.SpreadsheetControl)
            Me.Sheet = sheet
            Me.Owner = owner
            Columns = New ColumnCollection(Me)
        End Sub

        Public ReadOnly Property Cells(ByVal rowIndex As Integer, ByVal columnIndex As Integer) As Cell
            Get
                Return New Cell(Sheet.Cell(rowIndex + 1, columnIndex + 1))
            End Get
        End Property

        Public ReadOnly Property Rows(ByVal index As Integer) As Row
            Get
                Return New Row(Me, index)
            End Get
        End Property

        Public ReadOnly Property Columns As ColumnCollection

        ''' <summary>The range from A1 to the last used row and column.</summary>
        Public Function GetUsedRange() As Range
            Dim lastRow = Sheet.LastRowUsed()
            Dim lastCol = Sheet.LastColumnUsed()
            Return New Range(If(lastRow Is Nothing, 0, lastRow.RowNumber()), If(lastCol Is Nothing, 0, lastCol.ColumnNumber()))
        End Function
    End Class

    Public Class Range
        Friend Sub New(ByVal rowCount As Integer, ByVal columnCount As Integer)
            Me.RowCount = rowCount
            Me.ColumnCount = columnCount
        End Sub

        Public ReadOnly Property RowCount As Integer
        Public ReadOnly Property ColumnCount As Integer
    End Class

    Public Class ColumnCollection
        Private ReadOnly owner As Worksheet

        Friend Sub New(ByVal owner As Worksheet)
            Me.owner = owner
        End Sub

        ''' <summary>Fits the widths of the columns first to last (0-based) to their contents.</summary>
        Public Sub AutoFit(ByVal first As Integer, ByVal last As Integer)
            owner.Sheet.Columns(first + 1, last + 1).AdjustToContents()
            owner.Owner.ShowColumnWidths()
        End Sub
    End Class

    Public Class Row
        Private ReadOnly sheet As Worksheet

        Friend Sub New(ByVal sheet As Worksheet, ByVal index As Integer)
            Me.sheet = sheet
            Me.Index = index
        End Sub

        Public ReadOnly Property Index As Integer

        Default Public ReadOnly Property Item(ByVal columnIndex As Integer) As Cell
            Get
                Return sheet.Cells(Index, columnIndex)
            End Get
        End Property
    End Class

    Public Class Cell
        Private ReadOnly xlCell As IXLCell

        Friend Sub New(ByVal xlCell As IXLCell)
            Me.xlCell = xlCell
        End Sub

        Public ReadOnly Property Value As CellValue
            Get
                Return New CellValue(xlCell.Value)
            End Get
        End Property

        Public Sub SetValue(ByVal value As Object)
            xlCell.SetValue(XLCellValue.FromObject(value, CultureInfo.CurrentCulture))
        End Sub
    End Class

    ''' <summary>A cell's value: TextValue only for text, NumericValue 0 for anything but a number or date.</summary>
    Public Class CellValue
        Private ReadOnly v As XLCellValue

        Friend Sub New(ByVal v As XLCellValue)
            Me.v = v
        End Sub

        Public ReadOnly Property TextValue As String
            Get
                Return If(v.IsText, v.GetText(), Nothing)
            End Get
        End Property

        ''' <summary>True for a number or a date, the values NumericValue gives.</summary>
        Public ReadOnly Property IsNumeric As Boolean
            Get
                Return v.IsNumber OrElse v.IsDateTime
            End Get
        End Property

        Public ReadOnly Property NumericValue As Double
            Get
                If v.IsNumber Then Return v.GetNumber()
                If v.IsDateTime Then Return v.GetDateTime().ToOADate()
                Return 0
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return v.ToString(CultureInfo.CurrentCulture)
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraSpreadsheet

    ''' <summary>Shows the active sheet of a loaded workbook, read-only, in a grid.</summary>
    Public Class SpreadsheetControl
        Inherits UserControl

        Private ReadOnly grid As New DataGridView()
        Private book As XLWorkbook
        Private _activeWorksheet As Spreadsheet.Worksheet

        Public Event DocumentLoaded As EventHandler

        Public Sub New()
            grid.Dock = DockStyle.Fill
            grid.ReadOnly = True
            grid.VirtualMode = True
            grid.AllowUserToAddRows = False
            grid.AllowUserToDeleteRows = False
            AddHandler grid.CellValueNeeded, AddressOf Grid_CellValueNeeded
            Controls.Add(grid)
        End Sub

        Public ReadOnly Property ActiveWorksheet As Spreadsheet.Worksheet
            Get
                Return _activeWorksheet
            End Get
        End Property

        ''' <summary>Loads an .xlsx file (throws when it can't be read), shows its active sheet and raises DocumentLoaded.</summary>
        Public Sub LoadDocument(ByVal fileName As String)
            ' Read from memory: ClosedXML refuses a file whose extension is not an Excel one.
            book = New XLWorkbook(New MemoryStream(File.ReadAllBytes(fileName)))
            _activeWorksheet = New Spreadsheet.Worksheet(If(book.Worksheets.FirstOrDefault(Function(w) w.TabActive), book.Worksheet(1)), Me)
            Dim used = _activeWorksheet.GetUsedRange()
            For c = 1 To Math.Max(used.ColumnCount, 1)
                grid.Columns.Add("C" & c, XLHelper.GetColumnLetterFromNumber(c))
            Next
            grid.RowCount = used.RowCount
            ShowColumnWidths()
            RaiseEvent DocumentLoaded(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Sizes the grid's columns as the sheet's column widths.</summary>
        Friend Sub ShowColumnWidths()
            For Each col As DataGridViewColumn In grid.Columns
                Dim w = _activeWorksheet.Sheet.Column(col.Index + 1).Width
                col.Width = Math.Max(20, CInt(w * 7 + 5))
            Next
        End Sub

        Private Sub Grid_CellValueNeeded(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs)
            e.Value = _activeWorksheet.Sheet.Cell(e.RowIndex + 1, e.ColumnIndex + 1).GetFormattedString(CultureInfo.CurrentCulture)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso book IsNot Nothing Then book.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
