''' <summary>
''' Passes its own class name as a literal to ModuleBase and adds no members.
''' </summary>
Public NotInheritable Class SettingKeyThree
  Inherits ModuleBase
  Public Sub New()
    MyBase.New("SettingKeyThree")
  End Sub
End Class
