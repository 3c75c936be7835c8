''' <summary>
''' Simple generic tuple class for holding two values.
''' </summary>
''' <typeparam name="T0">
''' First value type.
''' </typeparam>
''' <typeparam name="T1">
''' Second value type.
''' </typeparam>
Friend NotInheritable Class Pair(Of T0, T1)
    Implements IEquatable(Of Pair(Of T0, T1))

    ''' <summary>
    ''' Both values are fixed at construction, so equality and hash code never change afterwards.
    ''' </summary>
    Private ReadOnly m_t0 As T0
    Private ReadOnly m_t1 As T1

#Region "T objects"
    Public Sub New(ByVal first As T0, ByVal second As T1)
        m_t0 = first
        m_t1 = second
    End Sub

    Public Function GetFirst() As T0
        Return m_t0
    End Function

    Public Function GetSecond() As T1
        Return m_t1
    End Function

    Public Overrides Function ToString() As String
        Return [String].Format("Item0 = {0}, Item1 = {1}", m_t0, m_t1)
    End Function

    Public Overrides Function GetHashCode() As Integer
        Const HASH_FACTOR As Integer = -1521134295
        ' Worked out in Long; "<< 32 >> 32" keeps the low 32 bits, as an Integer that may wrap.
        Dim hash As Long = -793912133
        ' A Nothing component contributes 0 to the hash.
        hash = (hash + If((m_t0 Is Nothing), 0, m_t0.GetHashCode())) * HASH_FACTOR << 32 >> 32
        Return CInt(hash + If((m_t1 Is Nothing), 0, m_t1.GetHashCode()) << 32 >> 32)
    End Function

    Public Overloads Function Equals(ByVal toCompare As Pair(Of T0, T1)) As Boolean Implements IEquatable(Of Pair(Of T0, T1)).Equals
        ' Check object equality before assuming data equality
        If Me Is toCompare Then
            Return True
        End If

        ' Check for null when needed
        If toCompare Is Nothing Then
            Return False
        End If

        ' Two Nothing components count as equal; Nothing against a value is unequal; otherwise the
        ' first value's Equals decides.
        If ((If((m_t0 IsNot Nothing) AndAlso (toCompare.m_t0 IsNot Nothing), m_t0.Equals(toCompare.m_t0), CObj(m_t0) Is CObj(toCompare.m_t0)))) AndAlso ((If((m_t1 IsNot Nothing) AndAlso (toCompare.m_t1 IsNot Nothing), m_t1.Equals(toCompare.m_t1), CObj(m_t1) Is CObj(toCompare.m_t1)))) Then
            Return True
        End If

        ' Failed a detailed equality test
        Return False
    End Function

    Public Overloads Overrides Function Equals(ByVal toCompare As Object) As Boolean
        ' Anything that is not a Pair of the same types becomes Nothing and returns False.
        Return Me.Equals(TryCast(toCompare, Pair(Of T0, T1)))
    End Function
#End Region

End Class
