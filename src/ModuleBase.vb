''' <summary>Base of the Module classes: an exception that carries only its message.</summary>
Public Class ModuleBase
    Inherits Exception

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class
