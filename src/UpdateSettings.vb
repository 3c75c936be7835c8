''' <summary>
''' An update settings module that only passes a fixed string to the ModuleBase constructor.
''' </summary>
Public NotInheritable Class UpdateSettings
    Inherits ModuleBase

    Public Sub New()
        MyBase.New("")
    End Sub
End Class
