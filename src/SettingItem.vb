''' <summary>The setting carried by SettingChangedEventArgs.</summary>
Public NotInheritable Class SettingItem
End Class
