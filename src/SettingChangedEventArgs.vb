''' <summary>
''' Event data that holds one SettingItem, written with SetSetting and read with GetSetting. The
''' item is Nothing until SetSetting is called.
''' </summary>
Public NotInheritable Class SettingChangedEventArgs
    Inherits System.EventArgs

    Private _setting As SettingItem
    Public Function GetSetting() As SettingItem
        Return _setting
    End Function

    Public Sub SetSetting(ByVal Value As SettingItem)
        _setting = Value
    End Sub
End Class
