Imports System.IO

''' <summary>Percorsi dei dati dell'applicazione.</summary>
Friend NotInheritable Class AppPaths

    ''' <summary>Cartella dei dati, sotto i dati locali dell'utente.</summary>
    Friend Shared Function GetDataFolder() As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "synoTro")
    End Function

    ''' <summary>Stringa di connessione XPO del database SQLite nella cartella dei dati.</summary>
    Friend Shared Function GetConnectionString() As String
        Return "XpoProvider=SQLite;Data Source=" & Path.Combine(GetDataFolder(), "inventario.db")
    End Function

End Class
