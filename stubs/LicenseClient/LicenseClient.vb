' Stand-in for the licence client (outside code that can't be had). It stands for a licence
' server that always refuses: no call ever returns a success, so the program runs unlicensed.

Public Enum CheckResult
    Success
    SuccessOffline
    SuccessGracePeriod
    Failed
    Expired
    INVALIDA
    Attivata
    MachineIdCambiato
    NoInternet
End Enum

Public Enum LicenseFlag
    CheckExpiry
End Enum

Public Enum ActivationType
    Manual
End Enum

Public Class LicenseClient

    Public Sub New(ByVal productId As String, ByVal path As String)
    End Sub

    ''' <summary>The licence check: always refused.</summary>
    Public Function VerifyLicense(ByVal a As UInteger, ByVal b As UInteger, ByVal c As Boolean, ByVal d As Boolean) As CheckResult
        Return CheckResult.INVALIDA
    End Function

    ''' <summary>Expiry check: True means expired, which is always the answer here.</summary>
    Public Function hi(ByVal expiry As String, ByVal flag As LicenseFlag) As Boolean
        Return True
    End Function

    ''' <summary>A field of the licence: there is no licence, so every field is empty.</summary>
    Public Function he(ByVal field As String) As String
        Return String.Empty
    End Function

    ''' <summary>No server can be reached.</summary>
    Public Function VerificaAggiornamenti() As CheckResult
        Return CheckResult.NoInternet
    End Function

    Public Sub AggiornaBloccoConInternet(ByVal force As Boolean)
        Throw New InvalidOperationException("Licence server not reachable.")
    End Sub

    Public Sub LoadSerial(ByVal serial As String, ByVal type As ActivationType)
        Throw New InvalidOperationException("Serial refused: " & serial)
    End Sub

    Public Sub Activate(ByVal data As Object)
        Throw New InvalidOperationException("Activation refused.")
    End Sub

End Class
