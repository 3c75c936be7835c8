''' <summary>
''' A settings page that only hands a fixed string to the ContentPage constructor.
''' </summary>
Public NotInheritable Class AdvancedSettings
    Inherits ContentPage

    Public Sub New()
        MyBase.New("")
    End Sub
End Class
