Partial Public Class MainForm

    ''' <summary>
    ''' Starts False and changes only through SetModified; nothing here sets it automatically.
    ''' </summary>
    Private _modified As Boolean = False
    ''' <summary>
    ''' -1 means nothing is selected; SetSelectedIndex stores any value without range checks.
    ''' </summary>
    Private _selectedIndex As Integer = -1

    Friend Sub New()
        ' The Me.InitializeComponent call is required for Windows Forms designer support.
        Me.InitializeComponent()
    End Sub

    Public Function GetSelectedIndex() As Integer
        Return _selectedIndex
    End Function

    Public Sub SetSelectedIndex(ByVal Value As Integer)
        _selectedIndex = Value
    End Sub

    Public Function GetModified() As Boolean
        Return _modified
    End Function

    Public Sub SetModified(ByVal Value As Boolean)
        _modified = Value
    End Sub
End Class
