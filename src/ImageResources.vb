''' <summary>
''' The program's images. The picture files are not part of these sources, so each one is a blank
''' placeholder of its size. Declared in the global namespace, so ImageResources and
''' Global.ImageResources both resolve.
''' </summary>
Namespace Global
    ''' <summary>
    ''' Every property is a Shared ReadOnly auto-property with an initializer. Its Bitmap is created
    ''' once, when the class is first used, and every read returns that same object. A caller that
    ''' disposes one of these images breaks it for everyone who reads it later.
    ''' </summary>
    Friend NotInheritable Class ImageResources

        ''' <summary>
        ''' New Bitmap(width, height) creates a 32-bit ARGB image with every pixel zero, so each
        ''' image here is fully transparent at the stated pixel size.
        ''' </summary>
        Friend Shared ReadOnly Property AppIcon As Drawing.Image = New Drawing.Bitmap(16, 16)
        ''' <summary>
        ''' Each image whose name carries 32 in its size suffix is 32 by 32, like this one. The two
        ''' whose names end in 24 are 24 by 24, and all the others are 16 by 16.
        ''' </summary>
        Friend Shared ReadOnly Property AzHome32 As Drawing.Image = New Drawing.Bitmap(32, 32)
        Friend Shared ReadOnly Property ClearImage As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property DBUpdate32 As Drawing.Image = New Drawing.Bitmap(32, 32)
        Friend Shared ReadOnly Property ExitImage As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property ExportImage As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property Find As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property Ico_Chiudi As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property IconSave As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property InsertTEXTBoxListGalleryItem_32x321 As Drawing.Image = New Drawing.Bitmap(32, 32)
        Friend Shared ReadOnly Property OpenFileImage As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property SoftwareUpdate32 As Drawing.Image = New Drawing.Bitmap(32, 32)
        Friend Shared ReadOnly Property UpdateListGalleryItem_32x321 As Drawing.Image = New Drawing.Bitmap(32, 32)
        Friend Shared ReadOnly Property User32 As Drawing.Image = New Drawing.Bitmap(32, 32)
        Friend Shared ReadOnly Property ViewUnknowntimeView_32x32 As Drawing.Image = New Drawing.Bitmap(32, 32)
        Friend Shared ReadOnly Property arrow_left_small As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property arrows As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property buttFondo As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property cross As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property document As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property export As Drawing.Image = New Drawing.Bitmap(16, 16)
        ''' <summary>
        ''' The 16 by 16 size comes from the constructor arguments, not from the suffix in the name.
        ''' </summary>
        Friend Shared ReadOnly Property global_delete_16x16 As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property icoAnnullaFoglioB As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property icoOKB As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property imgAnnulla24 As Drawing.Image = New Drawing.Bitmap(24, 24)
        Friend Shared ReadOnly Property imgSalva24 As Drawing.Image = New Drawing.Bitmap(24, 24)
        Friend Shared ReadOnly Property lastUpdate As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property letture As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property load1 As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property mnuExit As Drawing.Image = New Drawing.Bitmap(16, 16)
        Friend Shared ReadOnly Property ok As Drawing.Image = New Drawing.Bitmap(16, 16)
        ''' <summary>
        ''' All thirty-two bitmaps are built together by the type's shared initializer on first
        ''' access to any member. They are never disposed, so they live as long as the process.
        ''' </summary>
        Friend Shared ReadOnly Property save As Drawing.Image = New Drawing.Bitmap(16, 16)
    End Class
End Namespace
