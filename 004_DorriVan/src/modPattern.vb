Option Explicit On

''' <summary>
''' Closures and notions of the historic patterns (modGSHistoricNumToCut).
''' </summary>
Module modPattern

    ''' <summary>
    ''' None is 0, the value an unset variable of this type holds.
    ''' </summary>
    Friend Enum FrontNotions
        Buttons = 1
        Grommets = 2
        [None] = 0
        Zipper = 3
        HookEye = 4
    End Enum

    ''' <summary>
    ''' The numbers differ from FrontNotions (HookEye is 2 here but 4 there), and no member is 0, so
    ''' an unset BackNotions variable holds a value no member names.
    ''' </summary>
    Friend Enum BackNotions
        Buttons = 1
        HookEye = 2
        Grommets = 3
        Zipper = 4
    End Enum

    Friend Enum StyleUClosure
        UCButtons = 1
        UCGrommets = 2
    End Enum

    Friend Enum StyleBClosure
        BCButtons = 1
        BCHookAndEye = 2
        BCGrommets = 3
    End Enum

End Module
