Partial Public NotInheritable Class NativeLibraryLoader

    ''' <summary>Result of CheckLicense.</summary>
    Friend Enum LicenseStatus
        ''' <summary>
        ''' The members are numbered 0, 1 and 2 in declaration order, so an unset LicenseStatus
        ''' reads as Valid.
        ''' </summary>
        Valid
        Expired
        Invalid
    End Enum

End Class
