Imports synoTro

Public Class PairTests

    <Fact>
    Public Sub APairServesAsADictionaryKey()
        ' Pairs with equal components act as the same key, so a new pair finds the entry. A pair
        ' with Nothing as its first component matches nothing and does not throw.
        Dim counts As New Dictionary(Of Pair(Of String, Integer), Integer) From {{New Pair(Of String, Integer)("ART1", 2), 5}}
        Assert.Equal(5, counts(New Pair(Of String, Integer)("ART1", 2)))
        Assert.False(counts.ContainsKey(New Pair(Of String, Integer)(Nothing, 2)))
    End Sub
End Class
