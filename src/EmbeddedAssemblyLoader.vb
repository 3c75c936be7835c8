' Loads assemblies embedded as resources of the executing assembly and records the managed ones by
' full name. LoadEmbeddedAssembly tries an in-memory load first. If that throws, it writes the
' bytes to the temp folder and loads the file, handing it to the Windows LoadLibrary call when
' that also fails. GetLoadedAssembly only sees what earlier calls recorded.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography

Public NotInheritable Class EmbeddedAssemblyLoader

    <DllImport("kernel32.dll", EntryPoint:="LoadLibrary")>
    Private Shared Function NativeLoadLibrary(fileName As String) As IntPtr
    End Function

    ''' <summary>
    ''' Stays Nothing until the first LoadEmbeddedAssembly call creates it.
    ''' </summary>
    Private Shared s_loadedAssemblies As Dictionary(Of String, Assembly) = Nothing

    Public Shared Sub LoadEmbeddedAssembly(resourceName As String, fileName As String)
        If s_loadedAssemblies Is Nothing Then
            s_loadedAssemblies = New Dictionary(Of String, Assembly)()
        End If
        Dim loaded As Assembly
        Dim filePath As String
        Dim data As Byte() = Nothing
        loaded = Nothing
        Using stream As Stream = Assembly.GetExecutingAssembly().GetManifestResourceStream(resourceName)
            If stream Is Nothing Then
                Throw New Exception(resourceName & Convert.ToString(ResourceStrings.jw(1331789268)))
            End If
            ' The whole resource is read into one buffer sized from the stream length.
            data = New Byte(CInt(stream.Length) - 1) {}
            stream.Read(data, 0, CInt(stream.Length))
            Try
                ' A duplicate FullName makes Add throw, which the empty Catch absorbs, so the
                ' bytes go down the temp-file path below.
                loaded = Assembly.Load(data)
                s_loadedAssemblies.Add(loaded.FullName, loaded)
                Return
            Catch ex As Exception

            End Try
        End Using

        Dim upToDate As Boolean = False
        filePath = String.Empty
        Using sha As New SHA1CryptoServiceProvider()
            ' Comparing hashes lets an existing temp file with identical content be reused instead
            ' of rewritten.
            Dim dataHash As String = BitConverter.ToString(sha.ComputeHash(data)).Replace(ResourceStrings.jw(1331789281), String.Empty)
            filePath = Path.GetTempPath() & fileName
            If File.Exists(filePath) Then
                Dim existing As Byte() = File.ReadAllBytes(filePath)
                Dim existingHash As String = BitConverter.ToString(sha.ComputeHash(existing)).Replace(ResourceStrings.jw(1331789281), String.Empty)
                If dataHash = existingHash Then
                    upToDate = True
                Else
                    upToDate = False
                End If
            Else
                upToDate = False
            End If
        End Using
        If Not upToDate Then
            File.WriteAllBytes(filePath, data)
        End If
        Try
            ' If LoadFile or Add throws, the file is passed to LoadLibrary as a native DLL.
            loaded = Assembly.LoadFile(filePath)
            s_loadedAssemblies.Add(loaded.FullName, loaded)
        Catch ex As Exception
            NativeLoadLibrary(filePath)
        End Try
    End Sub

    Public Shared Function GetLoadedAssembly(assemblyName As String) As Assembly
        If s_loadedAssemblies Is Nothing OrElse s_loadedAssemblies.Count = 0 Then
            Return Nothing
        ElseIf s_loadedAssemblies.ContainsKey(assemblyName) Then
            Return s_loadedAssemblies(assemblyName)
        Else
            Return Nothing
        End If
    End Function

End Class
