' Stand-in for DevExpress Skins, LookAndFeel and UserSkins (outside code that can't be had): skins
' only change the look, so the stand-in keeps the Windows Forms look and these calls do nothing.

Namespace DevExpress.Skins

    Public NotInheritable Class SkinManager
        Private Sub New()
        End Sub

        Public Shared Sub EnableFormSkins()
        End Sub
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    Public Class UserLookAndFeel
        Private Shared ReadOnly _default As New UserLookAndFeel()

        Public Shared ReadOnly Property [Default] As UserLookAndFeel
            Get
                Return _default
            End Get
        End Property

        ''' <summary>Chooses the skin by name (stored; the look stays that of Windows Forms).</summary>
        Public Sub SetSkinStyle(ByVal skinName As String)
            _skinName = skinName
        End Sub

        Private _skinName As String
    End Class

End Namespace

Namespace DevExpress.UserSkins

    Public NotInheritable Class BonusSkins
        Private Sub New()
        End Sub

        Public Shared Sub Register()
        End Sub
    End Class

End Namespace
