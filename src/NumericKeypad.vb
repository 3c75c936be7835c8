''' <summary>
''' A keypad control whose buttons raise events. Digit and separator buttons send their caption
''' through KeyPressed, and four other buttons raise confirm, action, close and reset requests.
''' Shared helpers act on whichever text editor has focus inside a given layout control: they insert
''' text at the caret, move the caret, or send Tab. Caps mode has no field of its own; it is the
''' caption "Caps" on KeyR1C4, which SetCapsMode writes and which IsCapsMode and ResetActiveEdit
''' read.
''' </summary>
Public NotInheritable Class NumericKeypad

    Public Delegate Sub ActionRequestedHandler()
    Public Delegate Sub KeyPressedHandler(ByVal keyText As String)
    Public Delegate Sub ConfirmRequestedHandler()
    Public Delegate Sub CloseRequestedHandler()
    Public Delegate Sub ResetRequestedHandler()
    Public Event KeyPressed As KeyPressedHandler
    Public Event CloseRequested As CloseRequestedHandler
    Public Event ConfirmRequested As ConfirmRequestedHandler
    Public Event ResetRequested As ResetRequestedHandler
    Public Event ActionRequested As ActionRequestedHandler

    Public Sub New()
        InitializeComponent()
        ' The decimal key shows the current culture's separator, so KeyPressed sends exactly the
        ' string that InsertKey compares against.
        KeyR4C4.Text = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
    End Sub

    Public Sub New(ByVal capsMode As Boolean)
        ' The parameterless constructor runs first, so the separator caption and components exist
        ' before caps mode changes KeyR1C4.
        Me.New()
        If capsMode Then
            KeyR1C4.Image = Nothing
            KeyR1C4.Text = "Caps"
        End If
    End Sub

    Friend Sub LoadLayout()
        Try
            ' Any exception here, including one from a missing resource, is swallowed, and the
            ' control keeps the layout it already had.
            Using oStream As System.IO.Stream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("InventarioFacile.theme1.xml")
                MainLayout.RestoreLayoutFromStream(oStream)
            End Using
        Catch err As Exception
        End Try
    End Sub

    Private Sub KeyButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KeyR4C4.Click, KeyR4C1.Click, KeyR3C3.Click, KeyR3C2.Click, KeyR3C1.Click, KeyR2C3.Click, KeyR2C2.Click, KeyR2C1.Click, KeyR1C3.Click, KeyR1C2.Click, _
        KeyR1C1.Click
        ' The button's caption is the payload, so changing a caption changes what subscribers
        ' receive.
        Dim key As DevExpress.XtraEditors.SimpleButton = CType(sender, DevExpress.XtraEditors.SimpleButton)
        RaiseEvent KeyPressed(key.Text)
    End Sub

    Private Sub KeyR4C2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KeyR4C2.Click
        RaiseEvent ConfirmRequested()
    End Sub

    Private Sub KeyR2C4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KeyR2C4.Click
        RaiseEvent ActionRequested()
    End Sub

    Private Sub KeyR4C3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KeyR4C3.Click
        RaiseEvent CloseRequested()
    End Sub

    Private Sub KeyR1C4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KeyR1C4.Click
        ' KeyR1C4 raises ResetRequested in both modes; only its caption and image differ.
        RaiseEvent ResetRequested()
    End Sub

    Friend Shared Sub InsertKey(ByVal LayoutControl1 As DevExpress.XtraLayout.LayoutControl, ByVal letter As String)
        ' The edit is found through the focused inner mask box, whose parent is the TextEdit. If
        ' no such box has focus, nothing happens.
        Dim OwnerTxt As DevExpress.XtraEditors.TextBoxMaskBox = TryCast(LayoutControl1.ActiveControl, DevExpress.XtraEditors.TextBoxMaskBox)
        If OwnerTxt Is Nothing Then
            Exit Sub
        End If
        Dim ContainerTxt As DevExpress.XtraEditors.TextEdit = CType(OwnerTxt.Parent, DevExpress.XtraEditors.TextEdit)
        ' The separator never gets typed twice. An empty field becomes "0" plus the separator with
        ' the caret at 2. If a separator already exists, the caret only moves past it: "12,5" has
        ' the separator at 2, so the caret goes to 3.
        If letter = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then
            If ContainerTxt.Text.Length = 0 Then
                ContainerTxt.Text = "0" + System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
                ContainerTxt.SelectionStart = 2
                Exit Sub
            Else
                ' In presenza di separatore decimale, il cursore va messo dopo
                Dim position As Integer = ContainerTxt.Text.IndexOf(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                If position >= 0 Then
                    ContainerTxt.SelectionStart = position + 1
                    Exit Sub
                End If
            End If
        End If
        ' Any other key, or a separator in a non-empty field that lacks one, reaches the normal
        ' insert below.
        Dim length_text As Integer = ContainerTxt.Text.Length
        Dim new_length_text As Integer = 0
        Dim position_cursor As Integer = ContainerTxt.SelectionStart
        ' An active selection is replaced by the key text, and the caret is left to the editor.
        If ContainerTxt.SelectionLength > 0 Then
            ' Replace se c'è una selezione
            ContainerTxt.SelectedText = letter
            Exit Sub
        End If
        ' Insert : Manca eventuale selezione
        ContainerTxt.Text = ContainerTxt.Text.Insert(position_cursor, letter)
        new_length_text = ContainerTxt.Text.Length
        ' When the field was empty, the caret goes after the key. When the text grew by exactly
        ' the key length, the caret goes after the insert: "12" with the caret at 1 plus "3" gives
        ' "132" with the caret at 2. Otherwise the caret moves by the actual growth.
        If length_text = 0 Then
            ContainerTxt.SelectionStart = letter.Length
        ElseIf new_length_text - length_text = letter.Length Then
            ContainerTxt.SelectionStart = position_cursor + letter.Length
        Else
            ContainerTxt.SelectionStart = position_cursor + (new_length_text - length_text)
        End If
    End Sub

    Friend Shared Sub SendKeyStroke()
        ' Moves focus to the next control in tab order on the active window.
        System.Windows.Forms.SendKeys.Send("{TAB}")
    End Sub

    Friend Sub ResetActiveEdit(ByVal LayoutControl1 As DevExpress.XtraLayout.LayoutControl)
        Dim OwnerTxt As DevExpress.XtraEditors.TextBoxMaskBox = TryCast(LayoutControl1.ActiveControl, DevExpress.XtraEditors.TextBoxMaskBox)
        If OwnerTxt Is Nothing Then
            Exit Sub
        End If
        Dim ContainerTxt As DevExpress.XtraEditors.TextEdit = TryCast(OwnerTxt.Parent, DevExpress.XtraEditors.TextEdit)
        If ContainerTxt Is Nothing Then
            Exit Sub
        End If
        ' In caps mode the field is prefixed with "Ag " rather than cleared.
        If KeyR1C4.Text = "Caps" Then
            ContainerTxt.Text = "Ag " + ContainerTxt.Text
            Exit Sub
        End If
        ContainerTxt.Text = String.Empty

    End Sub

    Friend Shared Sub MoveCursorLeft(ByVal LayoutControl1 As DevExpress.XtraLayout.LayoutControl)
        Dim OwnerTxt As DevExpress.XtraEditors.TextBoxMaskBox = TryCast(LayoutControl1.ActiveControl, DevExpress.XtraEditors.TextBoxMaskBox)
        If OwnerTxt Is Nothing Then
            Exit Sub
        End If
        Dim ContainerTxt As DevExpress.XtraEditors.TextEdit = TryCast(OwnerTxt.Parent, DevExpress.XtraEditors.TextEdit)
        ' The check keeps the caret from going below 0.
        If ContainerTxt IsNot Nothing AndAlso ContainerTxt.SelectionStart > 0 Then
            ContainerTxt.SelectionStart -= 1
        End If
    End Sub

    Friend Shared Sub MoveCursorRight(ByVal LayoutControl1 As DevExpress.XtraLayout.LayoutControl)
        Dim OwnerTxt As DevExpress.XtraEditors.TextBoxMaskBox = TryCast(LayoutControl1.ActiveControl, DevExpress.XtraEditors.TextBoxMaskBox)
        If OwnerTxt Is Nothing Then
            Exit Sub
        End If
        Dim ContainerTxt As DevExpress.XtraEditors.TextEdit = TryCast(OwnerTxt.Parent, DevExpress.XtraEditors.TextEdit)
        If ContainerTxt IsNot Nothing Then
            ContainerTxt.SelectionStart += 1
        End If
    End Sub

    Public Function IsCapsMode() As Boolean
        ' The mode is read back from the caption set by SetCapsMode or the constructor.
        Return KeyR1C4.Text = "Caps"
    End Function

    Public Sub SetCapsMode(ByVal capsMode As Boolean)
        If capsMode Then
            KeyR1C4.Text = "Caps"
            KeyR1C4.Image = Nothing
        Else
            ' Leaving caps mode clears the caption and reloads the key's icon from this control's
            ' resources under "btn_2.Image".
            KeyR1C4.Text = String.Empty
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NumericKeypad))
            KeyR1C4.Image = CType(resources.GetObject("btn_2.Image"), System.Drawing.Image)
        End If

    End Sub
End Class
