Imports System.IO
Imports System.Reflection
Imports DevExpress.Xpo
Imports DevExpress.XtraEditors
Imports Microsoft.Win32
Imports synoTro

''' <summary>
''' Base of the tests: each test gets its own data folder (so an empty database, created as the
''' start creates it) and empty settings. The licence library is loaded only by the start itself:
''' the program loads it once a process.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected ReadOnly DataDir As String = Path.Combine(Path.GetTempPath(), "synoTroTest_" & Guid.NewGuid().ToString("N"))

    Protected Sub New()
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", DataDir)
        Registry.CurrentUser.DeleteSubKeyTree(cKey.SYS_SETTINGS, False)
        GetType(Startup).GetMethod("verificaCreaDB", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {AppPaths.GetConnectionString()})
        XpoDefault.DataLayer = XpoDefault.GetDataLayer(AppPaths.GetConnectionString(), DevExpress.Xpo.DB.AutoCreateOption.None)
        XpoDefault.Session = Nothing
    End Sub

    ''' <summary>The main window, as the start makes it (not shown).</summary>
    Protected Function NewMainForm() As frmMain
        Return New frmMain()
    End Function

    ''' <summary>Clicks the tile on the main window's tile page, as the user does.</summary>
    Protected Shared Sub ClickTile(ByVal main As frmMain, ByVal tile As DevExpress.XtraBars.Docking2010.Views.WindowsUI.BaseTile)
        main.View.ActivateContainer(main.MainTileContainer)
        AllControls(main).OfType(Of Button)().Single(Function(b) b.Tag Is tile).PerformClick()
    End Sub

    Protected Shared Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each child In AllControls(c)
                Yield child
            Next
        Next
    End Function

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Dim failures = Ui.Failures.ToList()
        Ui.Reset()
        Try
            Directory.Delete(DataDir, True)
        Catch
        End Try
        Assert.Empty(failures)
    End Sub
End Class

''' <summary>
''' Acts on the windows the program opens, as a user would: a timer runs inside the modal loops of
''' ShowDialog and takes the queued steps in order, each on the last visible window it matches (the
''' action is posted, so it may open a window of its own). A step that finds no window, or a modal
''' window that no step answers, is given up after a while: the modal windows are closed and the
''' test fails, instead of hanging.
''' </summary>
Friend NotInheritable Class Ui

    ''' <summary>Texts of the message boxes answered, in order.</summary>
    Friend Shared ReadOnly Messages As New List(Of String)
    Friend Shared ReadOnly Failures As New List(Of String)
    Private Shared ReadOnly s_steps As New Queue(Of KeyValuePair(Of Func(Of Form), Action(Of Form)))
    Private Shared s_timer As Timer
    Private Shared s_since As Date = Date.Now

    ''' <summary>Queues the action for the next visible window of type T.</summary>
    Friend Shared Sub WhenShown(Of T As Form)(ByVal action As Action(Of T), Optional ByVal match As Func(Of T, Boolean) = Nothing)
        If s_steps.Count = 0 Then s_since = Date.Now
        s_steps.Enqueue(New KeyValuePair(Of Func(Of Form), Action(Of Form))(
                        Function() Application.OpenForms.OfType(Of T)().LastOrDefault(Function(x) x.Visible AndAlso (match Is Nothing OrElse match(x))),
                        Sub(f) action(DirectCast(f, T))))
        If s_timer Is Nothing Then
            s_timer = New Timer With {.Interval = 100}
            AddHandler s_timer.Tick, AddressOf Tick
            s_timer.Start()
        End If
    End Sub

    Private Shared Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim modals = Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.Visible).ToList()
        If s_steps.Count > 0 Then
            Dim nextStep = s_steps.Peek()
            Dim f As Form = nextStep.Key.Invoke()
            If f IsNot Nothing Then
                s_steps.Dequeue()
                s_since = Date.Now
                f.BeginInvoke(Sub() nextStep.Value.Invoke(f))
                Return
            End If
        ElseIf modals.Count = 0 Then
            s_since = Date.Now
        End If
        If (Date.Now - s_since).TotalSeconds > 20 Then
            Failures.Add(If(s_steps.Count > 0, "no window came for a queued step", "a window was left open: " & String.Join(", ", modals.Select(Function(x) x.Text))))
            s_steps.Clear()
            s_since = Date.Now
            modals.ForEach(Sub(x) x.Close())
        End If
    End Sub

    ''' <summary>Answers the next message box with the button of that result.</summary>
    Friend Shared Sub Answer(ByVal result As DialogResult)
        WhenShown(Of XtraMessageBoxForm)(Sub(box)
                                             Messages.Add(box.Message)
                                             box.DialogResult = result
                                         End Sub)
    End Sub

    ''' <summary>Types the name into the next file dialog (under Mono a managed form; the name box has the
    ''' focus) and presses its Open/Save button.</summary>
    Friend Shared Sub ChooseFile(ByVal fileName As String)
        WhenShown(Of Form)(Sub(dlg)
                               dlg.ActiveControl.Text = fileName
                               CType(dlg.AcceptButton, Button).PerformClick()
                           End Sub, Function(x) x.GetType().FullName = "System.Windows.Forms.CommonDialog+DialogForm")
    End Sub

    ''' <summary>True when every queued step has been taken.</summary>
    Friend Shared ReadOnly Property Done As Boolean
        Get
            Return s_steps.Count = 0
        End Get
    End Property

    Friend Shared Sub Reset()
        s_steps.Clear()
        Messages.Clear()
        Failures.Clear()
    End Sub
End Class
