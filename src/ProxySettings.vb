''' <summary>
''' A proxy settings module whose constructor passes a fixed string literal to ModuleBase.
''' </summary>
Public NotInheritable Class ProxySettings
    Inherits ModuleBase

    Public Sub New()
        MyBase.New("OKException")
    End Sub
End Class
