Partial Public Class MainForm

    ''' <summary>
    ''' Starts False and changes only through SetModified; nothing here sets it automatically.
    ''' </summary>
    Private _modified As Boolean = False
    ''' <summary>
    ''' -1 means no slot of the main window holds the form; SetSlotIndex stores any value without
    ''' range checks.
    ''' </summary>
    Private _slotIndex As Integer = -1

    Friend Sub New()
        ' The Me.InitializeComponent call is required for Windows Forms designer support.
        Me.InitializeComponent()
    End Sub

    Public Function GetSlotIndex() As Integer
        Return _slotIndex
    End Function

    Public Sub SetSlotIndex(ByVal Value As Integer)
        _slotIndex = Value
    End Sub

    Public Function GetModified() As Boolean
        Return _modified
    End Function

    Public Sub SetModified(ByVal Value As Boolean)
        _modified = Value
    End Sub
End Class
