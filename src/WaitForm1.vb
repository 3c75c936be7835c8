''' <summary>
''' Passes each caption and description to the base and then copies it onto ProgressPanel1, sets
''' AutoHeight once InitializeComponent has run, and hands commands straight to the base.
''' </summary>
Public Class WaitForm1

  Public Sub New()
    InitializeComponent()
    Me.ProgressPanel1.AutoHeight = True
  End Sub

  Public Overrides Sub SetCaption(ByVal caption As String)
    MyBase.SetCaption(caption)
    Me.ProgressPanel1.Caption = caption
  End Sub
  Public Overrides Sub SetDescription(ByVal description As String)
    MyBase.SetDescription(description)
    Me.ProgressPanel1.Description = description
  End Sub
  Public Overrides Sub ProcessCommand(ByVal cmd As [Enum], ByVal arg As Object)
    MyBase.ProcessCommand(cmd, arg)
  End Sub

End Class
