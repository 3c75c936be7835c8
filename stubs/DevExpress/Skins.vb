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
        Public Shared ReadOnly Property [Default] As New UserLookAndFeel()

        ''' <summary>Chooses the skin by name (ignored; the look stays that of Windows Forms).</summary>
        Public Sub SetSkinStyle(ByVal skinName As String)
        End Sub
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
