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
            Return New CriteriaOperator(criteria.Split("="c)(0).Trim(), parameters(0))
        End Function

    End Class

End Namespace
