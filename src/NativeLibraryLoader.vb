' Unpacks files from embedded resources into a folder under the temp path and runs license checks
' through LicenseClient. InitializeNative should run before any license call, because it sets
' _extractedPath, which every LicenseClient here is built with. CheckLicense combines
' VerifyLicense with an expiry test, and the getters read registration and expiry values through
' he.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography

Partial Public NotInheritable Class NativeLibraryLoader

    <DllImport("kernel32.dll", EntryPoint:="LoadLibrary")>
    Private Shared Function NativeLoadLibrary(fileName As String) As IntPtr
    End Function

    ''' <summary>
    ''' Empty until ExtractNativeLibrary runs, so clients created earlier receive the empty string
    ''' as their path.
    ''' </summary>
    Friend Shared _extractedPath As String = String.Empty

    ''' <summary>
    ''' Any exception while creating the client or verifying gives Invalid. IsLicenseValid runs
    ''' outside the Try, so its exceptions reach the caller.
    ''' </summary>
    Friend Shared Function CheckLicense() As LicenseStatus
        Dim status As CheckResult = CheckResult.Failed
        Try
            Dim client As New LicenseClient(GetProductId(), GetExtractedPath())
            status = client.VerifyLicense(20UI, 14UI, True, False)
        Catch ex As Exception
            status = CheckResult.Failed
            Return LicenseStatus.Invalid
        End Try
        ' For example, SuccessGracePeriod with IsLicenseValid False returns Expired, while Failed
        ' returns Invalid without checking expiry.
        If IsSuccessStatus(status) Then
            If Not IsLicenseValid() Then
                Return LicenseStatus.Expired
            Else
                Return LicenseStatus.Valid
            End If
        Else
            Return LicenseStatus.Invalid
        End If
    End Function

    Public Shared Sub InitializeNative()
        ' The embedded assembly is loaded before the extraction that fills _extractedPath.
        EmbeddedAssemblyLoader.LoadEmbeddedAssembly(ResourceStrings.jw(1331783497), ResourceStrings.jw(1331783571))
        ExtractNativeLibrary()
    End Sub

    Public Shared Sub LoadNativeLibrary(resourceName As String, fileName As String)
        Dim data As Byte() = ReadResource(resourceName)
        ' The native file lives in the temp subfolder, unlike the plain temp path
        ' EmbeddedAssemblyLoader uses.
        NativeLoadLibrary(WriteTempFile(fileName, data))
    End Sub

    Public Shared Sub ExtractNativeLibrary()
        Dim data As Byte() = ReadResource(ResourceStrings.jw(1331783563))
        _extractedPath = WriteTempFile(ResourceStrings.jw(1331783590), data)
    End Sub

    Private Shared Function ReadResource(resourceName As String) As Byte()
        Dim buffer As Byte() = Nothing
        Using stream As Stream = Assembly.GetExecutingAssembly().GetManifestResourceStream(resourceName)
            If stream Is Nothing Then
                Throw New Exception(resourceName & Convert.ToString(ResourceStrings.jw(1331783639)))
            End If
            buffer = New Byte(CInt(stream.Length) - 1) {}
            stream.Read(buffer, 0, CInt(stream.Length))
        End Using
        Return buffer
    End Function

    Private Shared Function WriteTempFile(fileName As String, data As Byte()) As String
        Dim upToDate As Boolean = False
        Dim filePath As String = String.Empty
        Using sha As New SHA1CryptoServiceProvider()
            Dim dataHash As String = BitConverter.ToString(sha.ComputeHash(data)).Replace(ResourceStrings.jw(1331789281), String.Empty)
            ' Path.Combine puts the file in a subfolder of the temp path named by a jw string.
            filePath = Path.Combine(Path.GetTempPath(), ResourceStrings.jw(1331783653), fileName)
            Try
                ' Directory errors are swallowed, so a failure shows up later when
                ' File.WriteAllBytes throws.
                If Not Directory.Exists(Path.GetDirectoryName(filePath)) Then
                    Directory.CreateDirectory(Path.GetDirectoryName(filePath))
                End If
            Catch ex As Exception

            End Try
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
        ' The path is returned whether or not the file was rewritten.
        If Not upToDate Then
            File.WriteAllBytes(filePath, data)
        End If
        Return filePath
    End Function

    Friend Shared Function IsSuccessStatus(status As CheckResult) As Boolean
        Try
            ' Only these three results count as success, and every other CheckResult is a failure.
            Return status = CheckResult.Success OrElse status = CheckResult.SuccessOffline OrElse status = CheckResult.SuccessGracePeriod
        Catch ex As Exception
            Return False
        End Try
    End Function

    Friend Shared Function IsLicenseValid() As Boolean
        Dim client As New LicenseClient(GetProductId(), GetExtractedPath())
        ' Validity is the negation of client.hi on the expiry date text with the CheckExpiry flag.
        Return Not client.hi(GetFormattedExpiryDate(), LicenseFlag.CheckExpiry)
    End Function

    Friend Shared Function GetProductId() As String
        Return ResourceStrings.jw(1331782670)
    End Function

    Friend Shared Function GetExtractedPath() As String
        Return _extractedPath
    End Function

    Friend Shared Function GetRegistrationName() As String
        Dim client As New LicenseClient(GetProductId(), GetExtractedPath())
        Return client.he(ResourceStrings.jw(1331782736))
    End Function

    Friend Shared Function GetExpiryDate() As DateTime
        Dim client As New LicenseClient(GetProductId(), GetExtractedPath())
        ' DateTime.Parse throws FormatException when the value read through he is not a date.
        Return DateTime.Parse(client.he(ResourceStrings.jw(1331782750)))
    End Function

    Friend Shared Function GetFormattedExpiryDate() As String
        ' The parsed date is converted to UTC before Format applies the jw pattern.
        Return Format(GetExpiryDate().ToUniversalTime(), ResourceStrings.jw(1331782733))
    End Function

End Class
