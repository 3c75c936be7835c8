' Stand-in for DevExpress XtraSplashScreen and XtraWaitForm (outside code that can't be had): the
' splash and wait forms are shown modeless on the UI thread and repainted on each update.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Namespace DevExpress.XtraSplashScreen

    ''' <summary>Base of a start-up splash window.</summary>
    Public Class SplashScreen
        Inherits XtraForm

        Public Sub New()
            FormBorderStyle = FormBorderStyle.None
            StartPosition = FormStartPosition.CenterScreen
            ShowInTaskbar = False
        End Sub

        ''' <summary>Handles a command sent through SplashScreenManager.SendCommand.</summary>
        Public Overridable Sub ProcessCommand(ByVal cmd As [Enum], ByVal arg As Object)
        End Sub
    End Class

    ''' <summary>Shows one splash or wait form at a time and passes updates on to it.</summary>
    Public Class SplashScreenManager

        Private Shared _form As Form

        Private Sub New()
        End Sub

        ''' <summary>The manager of the shown form; its calls do nothing while no form is shown.</summary>
        Public Shared ReadOnly Property [Default] As New SplashScreenManager()

        Private Shared ReadOnly Property Shown As Form
            Get
                If _form IsNot Nothing AndAlso _form.IsDisposed Then _form = Nothing
                Return _form
            End Get
        End Property

        Public Shared Sub ShowForm(ByVal type As Type, ByVal useFadeIn As Boolean, ByVal useFadeOut As Boolean)
            ShowForm(Nothing, type, useFadeIn, useFadeOut, True)
        End Sub

        ''' <summary>Shows a new form of the given type, centred on parent when there is one; does nothing while one is shown.</summary>
        Public Shared Sub ShowForm(ByVal parent As Form, ByVal type As Type, ByVal useFadeIn As Boolean, ByVal useFadeOut As Boolean, ByVal throwOnError As Boolean)
            ' useFadeIn and useFadeOut are ignored in this stub, so the form appears and closes at
            ' once, unlike DevExpress, which fades it in and out when these are set.
            If Shown IsNot Nothing Then Exit Sub
            Dim f As Form = CType(Activator.CreateInstance(type), Form)
            Dim onParent As Boolean = parent IsNot Nothing AndAlso Not parent.IsDisposed AndAlso parent.Visible
            If onParent Then
                f.StartPosition = FormStartPosition.Manual
                Dim r As Rectangle = parent.Bounds
                f.Location = New Point(r.X + (r.Width - f.Width) \ 2, r.Y + (r.Height - f.Height) \ 2)
                f.Show(parent)
            Else
                If f.StartPosition = FormStartPosition.Manual Then
                    Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
                    f.Location = New Point(area.X + (area.Width - f.Width) \ 2, area.Y + (area.Height - f.Height) \ 2)
                End If
                f.Show()
            End If
            _form = f
            f.Refresh()
        End Sub

        ''' <summary>Closes the shown splash or wait form, if any.</summary>
        Public Shared Sub CloseForm(ByVal throwOnError As Boolean)
            Dim f As Form = Shown
            If f Is Nothing Then Exit Sub
            _form = Nothing
            f.Close()
            f.Dispose()
        End Sub

        Public Sub SendCommand(ByVal cmd As [Enum], ByVal arg As Object)
            Update(Of SplashScreen)(Sub(f) f.ProcessCommand(cmd, arg))
        End Sub

        Public Sub SetWaitFormCaption(ByVal caption As String)
            Update(Of DevExpress.XtraWaitForm.WaitForm)(Sub(f) f.SetCaption(caption))
        End Sub

        Public Sub SetWaitFormDescription(ByVal description As String)
            Update(Of DevExpress.XtraWaitForm.WaitForm)(Sub(f) f.SetDescription(description))
        End Sub

        ''' <summary>Passes an update on to the shown form when it is a T, and repaints it.</summary>
        Private Shared Sub Update(Of T As Form)(ByVal change As Action(Of T))
            Dim f As T = TryCast(Shown, T)
            If f Is Nothing Then Exit Sub
            change(f)
            f.Refresh()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraWaitForm

    ''' <summary>Base of a "please wait" window; the subclass shows caption and description.</summary>
    Public Class WaitForm
        Inherits XtraForm

        Public Sub New()
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
        End Sub

        Public Overridable Sub SetCaption(ByVal caption As String)
        End Sub

        Public Overridable Sub SetDescription(ByVal description As String)
        End Sub

        Public Overridable Sub ProcessCommand(ByVal cmd As [Enum], ByVal arg As Object)
        End Sub
    End Class

    ''' <summary>Draws a caption line and a description line under it.</summary>
    Public Class ProgressPanel
        Inherits Control

        Private _caption As String = "Please Wait"
        Private _description As String = "Loading ..."

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint, True)
            AddHandler Appearance.Changed, Sub(s, e) Appearance.ApplyTo(Me)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Public ReadOnly Property AppearanceDescription As New AppearanceObject
        Public Property ImageHorzOffset As Integer
        Public Property AutoHeight As Boolean

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value
                Invalidate()
            End Set
        End Property

        Public Property Description As String
            Get
                Return _description
            End Get
            Set(ByVal value As String)
                _description = value
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property CaptionFont As Font
            Get
                Return If(AppearanceCaption.Font, Font)
            End Get
        End Property

        Private ReadOnly Property DescriptionFont As Font
            Get
                Return If(AppearanceDescription.Font, Font)
            End Get
        End Property

        ''' <summary>
        ''' Only the caption and description text are drawn in this stub, unlike DevExpress's
        ''' ProgressPanel, which also shows an animated wait indicator to the left of the text. Here
        ''' ImageHorzOffset only indents both lines of text.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim x As Integer = ImageHorzOffset
            Dim width As Integer = Math.Max(1, ClientSize.Width - x)
            Dim capH As Integer = TextRenderer.MeasureText(If(_caption, ""), CaptionFont).Height
            Dim descH As Integer = TextRenderer.MeasureText(If(_description, ""), DescriptionFont, New Size(width, 0), TextFormatFlags.WordBreak).Height
            Dim y As Integer = Math.Max(0, (ClientSize.Height - capH - descH) \ 2)
            TextRenderer.DrawText(e.Graphics, If(_caption, ""), CaptionFont, New Rectangle(x, y, width, capH), ForeColor, TextFormatFlags.Left)
            TextRenderer.DrawText(e.Graphics, If(_description, ""), DescriptionFont, New Rectangle(x, y + capH, width, descH), ForeColor, TextFormatFlags.Left Or TextFormatFlags.WordBreak)
        End Sub

        Public Overrides Function GetPreferredSize(ByVal proposedSize As Size) As Size
            If Not AutoHeight Then Return MyBase.GetPreferredSize(proposedSize)
            Dim width As Integer = Math.Max(1, Width - ImageHorzOffset)
            Dim h As Integer = TextRenderer.MeasureText(If(_caption, ""), CaptionFont).Height +
                               TextRenderer.MeasureText(If(_description, ""), DescriptionFont, New Size(width, 0), TextFormatFlags.WordBreak).Height
            Return New Size(Width, h + 8)
        End Function
    End Class

End Namespace
