''' <summary>
''' Carries only a message, with no inner exception.
''' </summary>
Public NotInheritable Class ConfigurationException
    Inherits Exception

    Public Sub New(message As String)
        MyBase.New(message)
    End Sub

End Class
