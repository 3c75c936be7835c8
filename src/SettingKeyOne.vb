''' <summary>
''' Passes a fixed literal, not its own class name, to the ModuleBase constructor.
''' </summary>
Public NotInheritable Class SettingKeyOne
  Inherits ModuleBase
  Public Sub New()
    MyBase.New("ExampleCompany")
  End Sub
End Class
