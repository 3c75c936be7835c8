''' <summary>
''' Returns the row at the view's FocusedRowHandle, converted to T with CType.
''' </summary>
Public NotInheritable Class GridRowHelper

    Friend Shared Function GetFocusedRow(Of T)(ByRef gridView1 As DevExpress.XtraGrid.Views.Grid.GridView) As T
        Return CType(gridView1.GetRow(gridView1.FocusedRowHandle), T)
    End Function

End Class
