Imports System.IO
Imports System.Reflection

Friend NotInheritable Class VersionInfo

    ''' <summary>Data di modifica (build) del programma.</summary>
    Friend Shared Function GetModifiedDate() As String
        ' The shown date is the executable file's last write time, formatted with the current
        ' culture's short date pattern.
        Return File.GetLastWriteTime(Assembly.GetExecutingAssembly().Location).ToShortDateString()
    End Function

End Class
