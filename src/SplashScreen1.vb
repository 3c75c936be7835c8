''' <summary>
''' Handles only updateStatus, showing arg's ToString text in lblTitle; other values do nothing, and
''' arg must not be Nothing.
''' </summary>
Public Class SplashScreen1

  Friend Enum SplashCommand
    updateStatus
  End Enum

  Public Overrides Sub ProcessCommand(ByVal cmd As [Enum], ByVal arg As Object)
    Select Case CType(cmd, SplashCommand)
      Case SplashCommand.updateStatus
        Me.lblTitle.Text = arg.ToString()
    End Select
  End Sub

End Class
