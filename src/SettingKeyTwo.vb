''' <summary>
''' Passes the shared constant cKey.SECTION_BARCODE to ModuleBase instead of a literal name.
''' </summary>
Public NotInheritable Class SettingKeyTwo
Inherits ModuleBase
  Public Sub New()
    MyBase.New(cKey.SECTION_BARCODE)
  End Sub
End Class
