' Stand-in for DevExpress Data and Data.Filtering (outside code that can't be had): the "<property> = ?" criteria the XPO stand-in runs as SQL.

Namespace DevExpress.Data

    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum

End Namespace

Namespace DevExpress.Data.Filtering

    ''' <summary>A parsed criterion: one property compared for equality with one parameter.</summary>
    Public Class CriteriaOperator

        Friend ReadOnly PropertyName As String
        Friend ReadOnly Value As Object

        Private Sub New(ByVal propertyName As String, ByVal value As Object)
            Me.PropertyName = propertyName
            Me.Value = value
        End Sub

        ''' <summary>Parses "name = ?" (spaces optional) with the value for the "?".</summary>
        Public Shared Function Parse(ByVal criteria As String, ByVal ParamArray parameters() As Object) As CriteriaOperator
            Dim parts = If(criteria, "").Split("="c)
            If parts.Length <> 2 OrElse parts(1).Trim() <> "?" OrElse parameters Is Nothing OrElse parameters.Length <> 1 Then
                Throw New NotSupportedException("Only ""<property> = ?"" criteria are supported: " & criteria)
            End If
            Dim name = parts(0).Trim()
            If name.Length = 0 OrElse Not name.All(Function(c) Char.IsLetterOrDigit(c) OrElse c = "_"c) Then
                Throw New NotSupportedException("Only ""<property> = ?"" criteria are supported: " & criteria)
            End If
            Return New CriteriaOperator(name, parameters(0))
        End Function

    End Class

End Namespace
