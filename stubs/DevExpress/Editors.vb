' Stand-in for DevExpress XtraEditors (outside code that can't be had): forms, buttons, labels,
' message boxes and editors handed on to Windows Forms controls.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Enum ScrollUIMode
        [Default]
        Touch
    End Enum

    Public Enum ImageLocation
        [Default]
        MiddleCenter
        MiddleLeft
    End Enum

    Public Enum ImageAlignToText
        None
        LeftCenter
    End Enum

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum

    ''' <summary>Application-wide look settings. DefaultFont is the font new XtraForms and XtraUserControls take.</summary>
    Public NotInheritable Class WindowsFormsSettings
        Private Sub New()
        End Sub

        Public Shared Property DefaultFont As Font
        Public Shared Property DefaultMenuFont As Font
        Public Shared Property TouchScaleFactor As Single = 1.0F
        Public Shared Property AllowPixelScrolling As DefaultBoolean
        Public Shared Property ScrollUIMode As ScrollUIMode

        ''' <summary>Windows-only DPI switch; Mono's Windows Forms has no such mode, so there is nothing to do.</summary>
        Public Shared Sub SetDPIAware()
        End Sub
    End Class

    ''' <summary>The window icon settings of an XtraForm (stored).</summary>
    Public Class FormIconOptions
        Public Property Image As Image
        Public Property Icon As Icon
    End Class

    Public Class XtraForm
        Inherits Form

        Public Sub New()
            If WindowsFormsSettings.DefaultFont IsNot Nothing Then Font = WindowsFormsSettings.DefaultFont
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property IconOptions As New FormIconOptions
    End Class

    Public Class XtraUserControl
        Inherits UserControl

        Public Sub New()
            If WindowsFormsSettings.DefaultFont IsNot Nothing Then Font = WindowsFormsSettings.DefaultFont
        End Sub
    End Class

    ''' <summary>Message boxes shown as an XtraMessageBoxForm.</summary>
    Public NotInheritable Class XtraMessageBox
        Private Sub New()
        End Sub

        Public Shared Function Show(ByVal text As String) As DialogResult
            Return Show(text, "", MessageBoxButtons.OK, MessageBoxIcon.None)
        End Function

        ''' <summary>Shows the box modally and returns the answer; allowHtmlText is ignored.</summary>
        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons,
                                    ByVal icon As MessageBoxIcon, Optional ByVal allowHtmlText As DefaultBoolean = DefaultBoolean.Default) As DialogResult
            Using box As New XtraMessageBoxForm(text, caption, buttons, icon)
                Return box.ShowDialog()
            End Using
        End Function
    End Class

    ''' <summary>The window of a message box: the text, an icon and one button per answer.</summary>
    Public Class XtraMessageBoxForm
        Inherits XtraForm

        Public Sub New(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon)
            Message = If(text, "")
            Me.Text = If(caption, "")
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterScreen

            Dim answers As DialogResult()
            Select Case buttons
                Case MessageBoxButtons.AbortRetryIgnore : answers = {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
                Case MessageBoxButtons.YesNo : answers = {DialogResult.Yes, DialogResult.No}
                ' OKCancel, YesNoCancel and RetryCancel also land here and show one OK button,
                ' whereas XtraMessageBox, like MessageBox, shows each button the argument names.
                Case Else : answers = {DialogResult.OK}
            End Select

            Dim sysIcon As Icon = Nothing
            Select Case icon
                Case MessageBoxIcon.Error : sysIcon = SystemIcons.Error
                Case MessageBoxIcon.Question : sysIcon = SystemIcons.Question
                Case MessageBoxIcon.Warning : sysIcon = SystemIcons.Warning
                Case MessageBoxIcon.Information : sysIcon = SystemIcons.Information
            End Select

            Const margin As Integer = 12
            Dim left As Integer = margin
            If sysIcon IsNot Nothing Then
                Controls.Add(New PictureBox With {.Image = sysIcon.ToBitmap(), .SizeMode = PictureBoxSizeMode.AutoSize, .Location = New Point(margin, margin)})
                left += 32 + margin
            End If
            Dim textSize As Size = TextRenderer.MeasureText(Message, Font, New Size(460, 0), TextFormatFlags.WordBreak)
            Dim label As New Label With {.Text = Message, .Location = New Point(left, margin), .Size = New Size(textSize.Width + 4, textSize.Height + 4)}
            Controls.Add(label)

            Dim buttonSize As New Size(Math.Max(80, TextRenderer.MeasureText("Cancel", Font).Width + 20), TextRenderer.MeasureText("Ag", Font).Height + 12)
            Dim rowWidth As Integer = answers.Length * (buttonSize.Width + 6) - 6
            Dim width As Integer = Math.Max(left + label.Width, rowWidth) + margin
            Dim top As Integer = Math.Max(label.Bottom, If(sysIcon Is Nothing, 0, margin + 32)) + margin
            Dim x As Integer = width - margin - rowWidth
            For Each answer As DialogResult In answers
                Dim b As New Button With {.Text = answer.ToString(), .DialogResult = answer, .Size = buttonSize, .Location = New Point(x, top)}
                Controls.Add(b)
                If AcceptButton Is Nothing Then AcceptButton = b
                If answers.Length = 1 Then CancelButton = b
                x += buttonSize.Width + 6
            Next
            ClientSize = New Size(width, top + buttonSize.Height + margin)
        End Sub

        Public ReadOnly Property Message As String
    End Class

    ''' <summary>Image settings of a SimpleButton: the image and where it stands beside the text.</summary>
    Public Class SimpleButtonImageOptions
        Private ReadOnly _owner As SimpleButton
        Private _location As ImageLocation

        Friend Sub New(ByVal owner As SimpleButton)
            _owner = owner
        End Sub

        Public Property Image As Image
            Get
                Return _owner.Image
            End Get
            Set(ByVal value As Image)
                _owner.Image = value
            End Set
        End Property

        Public Property Location As ImageLocation
            Get
                Return _location
            End Get
            Set(ByVal value As ImageLocation)
                _location = value
                _owner.ImageAlign = If(value = ImageLocation.MiddleLeft, ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter)
            End Set
        End Property
    End Class

    ''' <summary>A push button; with AllowFocus False a click leaves the focus where it was.</summary>
    Public Class SimpleButton
        Inherits Button

        Public Sub New()
            TextImageRelation = TextImageRelation.ImageBeforeText
            ImageOptions = New SimpleButtonImageOptions(Me)
            AddHandler Appearance.Changed, Sub(s, e) Appearance.ApplyTo(Me)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property ImageOptions As SimpleButtonImageOptions
        ''' <summary>
        ''' Only stored; nothing in this stub reads it, here or on the other editors, while in
        ''' DevExpress a style controller applies its look to the control.
        ''' </summary>
        Public Property StyleController As Object

        Public Property AllowFocus As Boolean
            Get
                Return GetStyle(ControlStyles.Selectable)
            End Get
            Set(ByVal value As Boolean)
                SetStyle(ControlStyles.Selectable, value)
            End Set
        End Property

        Public Property ImageLocation As ImageLocation
            Get
                Return ImageOptions.Location
            End Get
            Set(ByVal value As ImageLocation)
                ImageOptions.Location = value
            End Set
        End Property

        ''' <summary>Clicks the button; works for buttons that can't take the focus, and for ones not on screen.
        ''' A button that can takes the focus first, as with a mouse click, so the box being left is validated.</summary>
        Public Shadows Sub PerformClick()
            If CanSelect Then
                Focus()
                MyBase.PerformClick()
            ElseIf Enabled Then
                OnClick(EventArgs.Empty)
            End If
        End Sub
    End Class

    ''' <summary>A text label.</summary>
    Public Class LabelControl
        Inherits Label

        Public Sub New()
            AddHandler Appearance.Changed, Sub(s, e)
                                               Appearance.ApplyTo(Me)
                                               Image = Appearance.Image
                                               ImageAlign = Appearance.ImageAlign
                                           End Sub
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' Only stored: this label shows its text as it is, so tags appear literally, whereas
        ''' DevExpress's LabelControl formats HTML tags when this is True.
        ''' </summary>
        Public Property AllowHtmlString As Boolean
        Public Property AllowHtmlTextInToolTip As DefaultBoolean
        Public Property AutoSizeMode As LabelAutoSizeMode
        Public Property ImageAlignToText As ImageAlignToText
        Public Property IndentBetweenImageAndText As Integer
        Public Property LineVisible As Boolean
        Public Property ShowLineShadow As Boolean = True
        Public Property StyleController As Object
        ''' <summary>
        ''' This hides Label.BorderStyle and is only stored, so no border is drawn whatever is set,
        ''' unlike DevExpress, where it gives the label a border.
        ''' </summary>
        Public Shadows Property BorderStyle As BorderStyles
    End Class

    ''' <summary>
    ''' Base of the editors: a value (EditValue) with a change event, and a settings object
    ''' (Properties) made by CreateProperties.
    ''' </summary>
    Public Class BaseEdit
        Inherits Control

        Private _editValue As Object

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            Properties = CreateProperties()
            AddHandler Properties.Changed, Sub(s, e) OnPropertiesChanged()
        End Sub

        Protected Overridable Function CreateProperties() As RepositoryItem
            Return New RepositoryItem()
        End Function

        Public ReadOnly Property Properties As RepositoryItem

        Public Property StyleController As Object

        Public Overridable Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(ByVal value As Object)
                If Object.Equals(_editValue, value) Then Exit Property
                _editValue = value
                ShowEditValue()
                OnEditValueChanged()
            End Set
        End Property

        ''' <summary>Takes a value the user entered (already on screen).</summary>
        Friend Sub TakeEditValue(ByVal value As Object)
            If Object.Equals(_editValue, value) Then Exit Sub
            _editValue = value
            OnEditValueChanged()
        End Sub

        ''' <summary>Puts a newly set EditValue on screen.</summary>
        Protected Overridable Sub ShowEditValue()
        End Sub

        Protected Overridable Sub OnEditValueChanged()
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Called when a shown setting in Properties changed.</summary>
        Protected Overridable Sub OnPropertiesChanged()
            Properties.Appearance.ApplyTo(Me)
        End Sub
    End Class

    ''' <summary>The text box inside a TextEdit; it has the focus while the editor is being typed in.</summary>
    Public Class TextBoxMaskBox
        Inherits TextBox
    End Class

    ''' <summary>
    ''' A one-line text editor: a TextBoxMaskBox docked inside. Text, selection and focus go to the
    ''' inner box, its key events are raised on the editor, and EditValue follows the typed text.
    ''' </summary>
    Public Class TextEdit
        Inherits BaseEdit

        Private ReadOnly _box As TextBoxMaskBox
        Private _showing As Boolean

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            _box = New TextBoxMaskBox With {.Dock = DockStyle.Fill}
            AddHandler _box.TextChanged, AddressOf Box_TextChanged
            AddHandler _box.KeyDown, AddressOf Box_KeyDown
            AddHandler _box.KeyPress, Sub(s, e) OnKeyPress(e)
            Controls.Add(_box)
            Size = New Size(100, 20)
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemTextEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemTextEdit)
            End Get
        End Property

        ''' <summary>Enter moves the focus to the next control (unless a KeyDown handler handled it).</summary>
        Public Property EnterMoveNextControl As Boolean

        Public Overrides Property Text As String
            Get
                Return _box.Text
            End Get
            Set(ByVal value As String)
                _box.Text = value
            End Set
        End Property

        Public Property SelectionStart As Integer
            Get
                Return _box.SelectionStart
            End Get
            Set(ByVal value As Integer)
                _box.SelectionStart = value
            End Set
        End Property

        Public Property SelectionLength As Integer
            Get
                Return _box.SelectionLength
            End Get
            Set(ByVal value As Integer)
                _box.SelectionLength = value
            End Set
        End Property

        Public Property SelectedText As String
            Get
                Return _box.SelectedText
            End Get
            Set(ByVal value As String)
                _box.SelectedText = value
            End Set
        End Property

        Public Sub SelectAll()
            _box.SelectAll()
        End Sub

        ''' <summary>Whether Tab (or Enter with EnterMoveNextControl) stops in the inner box.</summary>
        Public Shadows Property TabStop As Boolean
            Get
                Return _box.TabStop
            End Get
            Set(ByVal value As Boolean)
                MyBase.TabStop = value
                _box.TabStop = value
            End Set
        End Property

        Public Shadows Function Focus() As Boolean
            Return _box.Focus()
        End Function

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            _box.Focus()
        End Sub

        Protected Overrides Sub ShowEditValue()
            _showing = True
            Try
                _box.Text = If(EditValue Is Nothing OrElse IsDBNull(EditValue), "", EditValue.ToString())
            Finally
                _showing = False
            End Try
        End Sub

        Private Sub Box_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
            OnTextChanged(e)
            If Not _showing Then TakeEditValue(_box.Text)
        End Sub

        Private Sub Box_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            OnKeyDown(e)
            If e.KeyCode = Keys.Enter AndAlso EnterMoveNextControl AndAlso Not e.Handled Then
                e.Handled = True
                e.SuppressKeyPress = True
                Dim f As Form = FindForm()
                If f IsNot Nothing Then f.SelectNextControl(_box, True, True, True, True)
            End If
        End Sub
    End Class

    ''' <summary>A text editor with buttons beside the box, one per Properties.Buttons entry.</summary>
    Public Class ButtonEdit
        Inherits TextEdit

        Private ReadOnly _buttons As New List(Of Control)

        Public Event ButtonClick As EventHandler(Of ButtonPressedEventArgs)

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemButtonEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Protected Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            For Each b As Control In _buttons
                Controls.Remove(b)
                b.Dispose()
            Next
            _buttons.Clear()
            For Each eb As EditorButton In Properties.Buttons
                Dim b As New SimpleButton With {.AllowFocus = False, .Dock = DockStyle.Right}
                If eb.Image IsNot Nothing Then
                    b.Image = eb.Image
                ElseIf Not String.IsNullOrEmpty(eb.Caption) Then
                    b.Text = eb.Caption
                Else
                    b.Text = If(eb.Kind = ButtonPredefines.Combo, "▼", "...")
                End If
                b.Width = Math.Max(24, TextRenderer.MeasureText(b.Text, Font).Width + 10)
                ' The arguments carry no button here, so a handler can't tell which button was
                ' pressed, whereas in DevExpress they name the EditorButton that was clicked.
                AddHandler b.Click, Sub(s, e) RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs())
                Controls.Add(b)
                _buttons.Add(b)
            Next
        End Sub
    End Class

    ''' <summary>A search box for its Client grid.</summary>
    Public Class SearchControl
        Inherits ButtonEdit

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemSearchControl()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemSearchControl
            Get
                Return CType(MyBase.Properties, RepositoryItemSearchControl)
            End Get
        End Property

        Public Property Client As Object
            Get
                Return Properties.Client
            End Get
            Set(ByVal value As Object)
                Properties.Client = value
            End Set
        End Property
    End Class

    ''' <summary>A group of radio buttons, one per Properties.Items entry; EditValue is the chosen item's Value.</summary>
    Public Class RadioGroup
        Inherits BaseEdit

        Private ReadOnly _radios As New List(Of RadioButton)
        Private _showing As Boolean

        Public Sub New()
            Size = New Size(100, 96)
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemRadioGroup()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return CType(MyBase.Properties, RepositoryItemRadioGroup)
            End Get
        End Property

        Protected Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            For Each rb As RadioButton In _radios
                Controls.Remove(rb)
                rb.Dispose()
            Next
            _radios.Clear()
            For Each item As RadioGroupItem In Properties.Items
                Dim rb As New RadioButton With {.Text = item.Description, .Tag = item}
                AddHandler rb.CheckedChanged, AddressOf Radio_CheckedChanged
                Controls.Add(rb)
                _radios.Add(rb)
            Next
            PlaceRadios()
            ShowEditValue()
        End Sub

        Protected Overrides Sub ShowEditValue()
            _showing = True
            Try
                For Each rb As RadioButton In _radios
                    rb.Checked = Object.Equals(CType(rb.Tag, RadioGroupItem).Value, EditValue)
                Next
            Finally
                _showing = False
            End Try
        End Sub

        Private Sub Radio_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim rb As RadioButton = CType(sender, RadioButton)
            If rb.Checked AndAlso Not _showing Then TakeEditValue(CType(rb.Tag, RadioGroupItem).Value)
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            PlaceRadios()
        End Sub

        Private Sub PlaceRadios()
            If _radios.Count = 0 Then Exit Sub
            Dim cols As Integer = If(Properties.Columns > 0, Math.Min(Properties.Columns, _radios.Count), _radios.Count)
            Dim rows As Integer = CInt(Math.Ceiling(_radios.Count / cols))
            Dim w As Integer = Math.Max(1, ClientSize.Width \ cols)
            Dim h As Integer = Math.Max(1, ClientSize.Height \ rows)
            For i As Integer = 0 To _radios.Count - 1
                _radios(i).Bounds = New Rectangle((i Mod cols) * w + 4, (i \ cols) * h, w - 4, h)
            Next
        End Sub
    End Class

    ''' <summary>A track bar; EditValue (and Value) is its position, kept within Properties.Minimum..Maximum.</summary>
    Public Class TrackBarControl
        Inherits BaseEdit
        Implements ISupportInitialize

        Private ReadOnly _bar As New TrackBar With {.Dock = DockStyle.Fill}
        Private _value As Integer
        Private _showing As Boolean

        Public Sub New()
            Controls.Add(_bar)
            AddHandler _bar.ValueChanged, Sub(s, e)
                                              If Not _showing Then EditValue = _bar.Value
                                          End Sub
            Size = New Size(100, 45)
            ShowEditValue()
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemTrackBar()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemTrackBar
            Get
                Return CType(MyBase.Properties, RepositoryItemTrackBar)
            End Get
        End Property

        Public Overrides Property EditValue As Object
            Get
                Return _value
            End Get
            Set(ByVal value As Object)
                Dim v As Integer = If(value Is Nothing OrElse IsDBNull(value), 0, Convert.ToInt32(value))
                v = Math.Max(Properties.Minimum, Math.Min(Properties.Maximum, v))
                If v = _value Then Exit Property
                _value = v
                ShowEditValue()
                OnEditValueChanged()
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(ByVal value As Integer)
                EditValue = value
            End Set
        End Property

        Protected Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            Dim v As Integer = Math.Max(Properties.Minimum, Math.Min(Properties.Maximum, _value))
            If v <> _value Then
                _value = v
                OnEditValueChanged()
            End If
            ShowEditValue()
        End Sub

        Protected Overrides Sub ShowEditValue()
            _showing = True
            Try
                _bar.SetRange(Properties.Minimum, Properties.Maximum)
                _bar.LargeChange = Properties.LargeChange
                _bar.Value = _value
            Finally
                _showing = False
            End Try
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Shows the Image in EditValue, at its size or zoomed to fit (Properties.SizeMode).</summary>
    Public Class PictureEdit
        Inherits BaseEdit

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.SupportsTransparentBackColor, True)
            Size = New Size(100, 96)
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemPictureEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemPictureEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemPictureEdit)
            End Get
        End Property

        Protected Overrides Sub ShowEditValue()
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' Only an Image is drawn; a byte array in EditValue leaves the box empty here, whereas
            ' DevExpress's PictureEdit decodes and shows image bytes.
            Dim img As Image = TryCast(EditValue, Image)
            If img Is Nothing Then Exit Sub
            If Properties.SizeMode = PictureSizeMode.Zoom Then
                Dim scale As Single = Math.Min(ClientSize.Width / CSng(img.Width), ClientSize.Height / CSng(img.Height))
                Dim w As Integer = CInt(img.Width * scale)
                Dim h As Integer = CInt(img.Height * scale)
                e.Graphics.DrawImage(img, New Rectangle((ClientSize.Width - w) \ 2, (ClientSize.Height - h) \ 2, w, h))
            Else
                e.Graphics.DrawImage(img, New Rectangle(0, 0, img.Width, img.Height))
            End If
        End Sub
    End Class

    ''' <summary>A progress bar that runs continuously.</summary>
    Public Class MarqueeProgressBarControl
        Inherits BaseEdit

        Public Sub New()
            Controls.Add(New ProgressBar With {.Style = ProgressBarStyle.Marquee, .Dock = DockStyle.Fill})
            Size = New Size(100, 18)
        End Sub
    End Class

End Namespace
