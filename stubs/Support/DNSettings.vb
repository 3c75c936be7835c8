' Stand-in for the settings component (outside code that can't be had): settings kept in the
' registry under the current user (Mono keeps its registry under the user's home).
Imports Microsoft.Win32

Namespace caltevex.com

    Public Class DNSettings

        Public Enum eTipoStorage
            Registry
        End Enum

        ''' <summary>Registry path of the settings under the current user.</summary>
        Public Property percorso As String

        Public Sub New(ByVal tipoStorage As eTipoStorage)
        End Sub

        ''' <summary>The stored value in the default's type, or the default when absent.</summary>
        Public Function getValue(Of T)(ByVal key As String, ByVal defaultValue As T, ByVal section As String) As T
            Using k As RegistryKey = Registry.CurrentUser.OpenSubKey(KeyPath(section))
                Dim stored As Object = If(k Is Nothing, Nothing, k.GetValue(key))
                If stored Is Nothing Then Return defaultValue
                Return CType(Convert.ChangeType(stored, GetType(T)), T)
            End Using
        End Function

        Public Sub setValue(ByVal key As String, ByVal value As Object, ByVal section As String)
            Using k As RegistryKey = Registry.CurrentUser.CreateSubKey(KeyPath(section))
                k.SetValue(key, CStr(value))
            End Using
        End Sub

        Private Function KeyPath(ByVal section As String) As String
            If String.IsNullOrEmpty(section) Then Return percorso
            Return percorso & "\" & section
        End Function

    End Class

End Namespace
