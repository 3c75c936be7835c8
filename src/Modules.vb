''' <summary>
''' Defines small sealed classes whose only code is a parameterless constructor passing one
''' ResourceStrings.jw string to the base class. Each class differs from the others only in that
''' string and, for ModuleV, in its base type.
''' </summary>
Public NotInheritable Class ModuleA
    Inherits ModuleBase

    Public Sub New()
        ' The key given to jw selects the string ModuleBase receives, so changing it affects only
        ' this class.
        MyBase.New(ResourceStrings.jw(1331789440))
    End Sub
End Class

''' <summary>
''' With no constructor arguments, each of these classes can be created with New and no further
''' setup.
''' </summary>
Public NotInheritable Class ModuleB
    Inherits ModuleBase

    Public Sub New()
        MyBase.New(ResourceStrings.jw(1331787676))
    End Sub
End Class

Public NotInheritable Class ModuleF
    Inherits ModuleBase

    Public Sub New()
        MyBase.New(ResourceStrings.jw(1331785297))
    End Sub
End Class

Public NotInheritable Class ModuleJ
    Inherits ModuleBase

    Public Sub New()
        MyBase.New(ResourceStrings.jw(1331787345))
    End Sub
End Class

Public NotInheritable Class ModuleK
    Inherits ModuleBase

    Public Sub New()
        MyBase.New(ResourceStrings.jw(1331789646))
    End Sub
End Class

Public NotInheritable Class ModuleL
    Inherits ModuleBase

    Public Sub New()
        MyBase.New(ResourceStrings.jw(1331786689))
    End Sub
End Class

Public NotInheritable Class ModuleM
    Inherits ModuleBase

    Public Sub New()
        MyBase.New(ResourceStrings.jw(1331786391))
    End Sub
End Class

Public NotInheritable Class ModuleR
    Inherits ModuleBase

    Public Sub New()
        MyBase.New(ResourceStrings.jw(1331789792))
    End Sub
End Class

Public NotInheritable Class ModuleU
    Inherits ModuleBase

    Public Sub New()
        MyBase.New(ResourceStrings.jw(1331786246))
    End Sub
End Class

''' <summary>
''' ModuleV derives from ContentPage rather than ModuleBase, so it shares only the constructor
''' pattern with the rest of this file.
''' </summary>
Public NotInheritable Class ModuleV
    Inherits ContentPage

    Public Sub New()
        MyBase.New(ResourceStrings.jw(1331787999))
    End Sub
End Class

Public NotInheritable Class ModuleX
    Inherits ModuleBase

    Public Sub New()
        MyBase.New(ResourceStrings.jw(1331789382))
    End Sub
End Class

Public NotInheritable Class ModuleY
    Inherits ModuleBase

    Public Sub New()
        MyBase.New(ResourceStrings.jw(1331785786))
    End Sub
End Class

''' <summary>
''' ModuleDb follows the same pattern as the lettered classes above it.
''' </summary>
Public NotInheritable Class ModuleDb
    Inherits ModuleBase

    Public Sub New()
        MyBase.New(ResourceStrings.jw(1331785224))
    End Sub
End Class
