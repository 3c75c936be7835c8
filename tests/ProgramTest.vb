Imports System.IO
Imports System.Reflection
Imports DevExpress.Xpo
Imports DevExpress.XtraEditors
Imports Microsoft.Win32
Imports synoTro

''' <summary>
''' Base of the tests: each test gets its own data folder (so an empty database, created as the
''' start creates it) and empty settings.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected ReadOnly DataDir As String = Path.Combine(Path.GetTempPath(), "synoTroTest_" & Guid.NewGuid().ToString("N"))

    Protected Sub New()
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", DataDir)
        Registry.CurrentUser.DeleteSubKeyTree(cKey.SYS_SETTINGS, False)
        GetType(Startup).GetMethod("verificaCreaDB", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {AppPaths.jh()})
        XpoDefault.DataLayer = XpoDefault.GetDataLayer(AppPaths.jh(), DevExpress.Xpo.DB.AutoCreateOption.None)
        XpoDefault.Session = Nothing
        NativeLibraryLoader.InitializeNative()
    End Sub

    ''' <summary>The main window, as the start makes it (not shown).</summary>
    Protected Function NewMainForm() As frmMain
        Return New frmMain()
    End Function

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Ui.Reset()
        Try
            Directory.Delete(DataDir, True)
        Catch
        End Try
    End Sub
End Class

''' <summary>
''' Acts on the windows the program opens, as a user would: a timer runs inside the modal loops of
''' ShowDialog and takes the queued steps in order, each on the first visible window it matches.
''' </summary>
Friend NotInheritable Class Ui

    ''' <summary>Texts of the message boxes answered, in order.</summary>
    Friend Shared ReadOnly Messages As New List(Of String)
    Private Shared ReadOnly s_steps As New Queue(Of Func(Of Boolean))
    Private Shared s_timer As Timer

    ''' <summary>Queues the action for the next visible window of type T.</summary>
    Friend Shared Sub WhenShown(Of T As Form)(ByVal action As Action(Of T))
        s_steps.Enqueue(Function()
                            Dim f As T = Application.OpenForms.OfType(Of T)().LastOrDefault(Function(x) x.Visible)
                            If f Is Nothing Then Return False
                            action(f)
                            Return True
                        End Function)
        If s_timer Is Nothing Then
            s_timer = New Timer With {.Interval = 100}
            AddHandler s_timer.Tick, Sub()
                                         If s_steps.Count > 0 AndAlso s_steps.Peek()() Then s_steps.Dequeue()
                                     End Sub
            s_timer.Start()
        End If
    End Sub

    ''' <summary>Answers the next message box with the button of that result.</summary>
    Friend Shared Sub Answer(ByVal result As DialogResult)
        WhenShown(Of XtraMessageBoxForm)(Sub(box)
                                             Messages.Add(box.Message)
                                             box.DialogResult = result
                                         End Sub)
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
    End Sub
End Class
