' Calls SetGalleryItemVisible on a fixed sequence of item codes in the first group of
' galleryStyle's gallery, passing the read-only flag bVisible each time. GalleryGrp holds that
' group, and SleeveStyles reassigns it at the start of every call.
Imports DevExpress.XtraBars.Ribbon

Module modTemp1

    ''' <summary>
    ''' The field initializer creates an empty group, which SleeveStyles replaces before this module
    ''' uses it.
    ''' </summary>
    Private GalleryGrp As New GalleryItemGroup
    ''' <summary>
    ''' Being ReadOnly and False, this flag makes every call in SleeveStyles pass False.
    ''' </summary>
    Private ReadOnly bVisible As Boolean = False

    Friend Sub SleeveStyles()
        ' Only Groups(0) is addressed, so items in any other group are not touched by this
        ' routine.
        GalleryGrp = galleryStyle.Gallery.Groups(0)
        ' start with sleeve styles
        ' classic
        SetGalleryItemVisible(GalleryGrp, ClassicArm, bVisible)
        ' The codes mix named constants (ClassicArm 1, CasualArm 2) with literal numbers.
        SetGalleryItemVisible(GalleryGrp, 15, bVisible)
        ' casual
        SetGalleryItemVisible(GalleryGrp, CasualArm, bVisible)
        ' t-shirt
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        ' cape
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        ' The literal codes 3 through 11, 14, 15, 17 and 18 are each passed once.
        SetGalleryItemVisible(GalleryGrp, 3, bVisible)
        SetGalleryItemVisible(GalleryGrp, 4, bVisible)
        SetGalleryItemVisible(GalleryGrp, 5, bVisible)
        SetGalleryItemVisible(GalleryGrp, 6, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 7, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        ' LBackButton is 100, so this call has the same arguments as the many literal 100 calls
        ' around it.
        SetGalleryItemVisible(GalleryGrp, LBackButton, bVisible)
        SetGalleryItemVisible(GalleryGrp, 14, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 8, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 9, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 18, bVisible)
        SetGalleryItemVisible(GalleryGrp, 10, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 100, bVisible)
        SetGalleryItemVisible(GalleryGrp, 11, bVisible)
        SetGalleryItemVisible(GalleryGrp, 17, bVisible)

    End Sub

End Module
