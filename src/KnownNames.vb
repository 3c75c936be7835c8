''' <summary>
''' Keeps a fixed list of ten strings from ResourceStrings.jw and reports whether a given name is
''' among them.
''' </summary>
Public NotInheritable Class KnownNames

    Friend Shared Function GetNames() As String()
        Return New String() {ResourceStrings.jw(1331784384), ResourceStrings.jw(1331784438), ResourceStrings.jw(1331784420), ResourceStrings.jw(1331784474), ResourceStrings.jw(1331784456), ResourceStrings.jw(1331784510), ResourceStrings.jw(1331784492), ResourceStrings.jw(1331784514), ResourceStrings.jw(1331784560), ResourceStrings.jw(1331784550)}
    End Function

    Friend Shared Function IsKnownName(name As String) As Boolean
        ' GetNames builds a new array on every call, and Contains matches exactly and
        ' case-sensitively.
        If GetNames().Contains(name) Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
