''' <summary>
''' The program's hidden string table. The texts are not decoded here: each id stands for its own
''' text, so the number itself is handed back.
''' </summary>
Friend NotInheritable Class ResourceStrings

    Friend Shared Function jw(ByVal id As Integer) As String
        Return id.ToString()
    End Function

    Friend Shared Function GetString(ByVal id As Integer) As String
        Return jw(id)
    End Function

End Class
