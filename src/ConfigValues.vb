''' <summary>
''' Shared accessors read and write settings through DnsSettingsProvider.GetSettings(), each under
''' one key with an empty third argument. Font size is stored under "ConnectionLimit", defaults to
''' 10 and is clamped to 10–20 before saving. Touch scale is clamped to 2–10 and then halved before
''' it is stored under "RetryInterval", so 7 is saved as 3.5. The getter returns the stored value
''' without doubling it, with a default of 1.5. Edition is stored as given under "ProxyHost" and
''' defaults to "EUR". IsLegacyModeEnabled always returns False.
''' </summary>
Friend NotInheritable Class ConfigValues

#Region "Metodi"
    Shared Function IsLegacyModeEnabled() As Boolean
        Return False
    End Function

    Shared Function GetFontSize() As Integer
        Return DnsSettingsProvider.GetSettings().getValue("ConnectionLimit", 10, "")
    End Function

    Shared Sub SetFontSize(ByVal Newvalue As Integer)
        If Newvalue < 10 Then Newvalue = 10
        If Newvalue > 20 Then Newvalue = 20
        DnsSettingsProvider.GetSettings().setValue("ConnectionLimit", CStr(Newvalue), "")
    End Sub

    Shared Function GetTouchScale() As Decimal
        Return DnsSettingsProvider.GetSettings().getValue("RetryInterval", 1.5D, "") '-- ATTENTION: because the user counts from 1 to 10!!!
    End Function

    Shared Sub SetTouchScale(value As Decimal)
        '-- Setting the correct value range
        If value < 2 Then value = 2
        If value > 10 Then value = 10
        value = Decimal.Divide(value, 2)
        DnsSettingsProvider.GetSettings().setValue("RetryInterval", CStr(value), "") '-- ATTENTION: because the user counts from 1 to 10!!!
    End Sub

    Shared Function GetEdition() As String
        Return DnsSettingsProvider.GetSettings().getValue("ProxyHost", "EUR", "")
    End Function

    Shared Sub SetEdition(NewString As String)
        DnsSettingsProvider.GetSettings().setValue("ProxyHost", NewString, "")
    End Sub
#End Region
End Class
