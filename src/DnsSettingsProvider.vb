' Hands out one lazily created, registry-backed DNSettings shared by all callers, and reads the
' last database connection value through it, with an empty string as the default.
Imports caltevex.com

Friend NotInheritable Class DnsSettingsProvider

  Protected Sub New()
    m_Dn = Nothing
  End Sub
  Private Shared m_Dn As DNSettings
  ''' <summary>Chiave delle impostazioni dell'utente (layout di frmLetture).</summary>
  Friend Const cstUtente As String = "tipoLayout"
#Region " Settings comuni "
  Public Shared Function GetSettings() As DNSettings
    If m_Dn Is Nothing Then
      m_Dn = New DNSettings(DNSettings.eTipoStorage.Registry)
    End If
    ' Reassigned on every call, not only at creation, so the shared instance points at the
    ' settings key each time it is returned.
    m_Dn.percorso = GetSettingsPath()
    Return m_Dn
  End Function

  Friend Shared Function GetStoredValue() As String
    Return GetSettings.getValue(sn.SYS_LASTDB_CONNECTION, String.Empty, CFG_DB)
  End Function

  Public Shared Function GetSettingsPath() As String
    Return cKey.SYS_SETTINGS
  End Function


#End Region


End Class
