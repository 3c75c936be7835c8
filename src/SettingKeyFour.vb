''' <summary>
''' Passes its own class name as a literal to ModuleBase and adds nothing else.
''' </summary>
Public NotInheritable Class SettingKeyFour
  Inherits ModuleBase
  Public Sub New()
    MyBase.New("SettingKeyFour")
  End Sub
End Class
