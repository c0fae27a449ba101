Option Explicit On

''' <summary>
''' Command ids and element kinds that the file routines compare by name.
''' </summary>
Friend Module modEnumeratedTypes

    ''' <summary>
    ''' Command ids as ProcessCommands and the menu handlers use them (File ▸ Open 2086, File ▸ Exit 2090).
    ''' </summary>
    Friend Enum Tool
        OPEN = 2086
        EXIT_PGM = 2090
    End Enum

    ''' <summary>
    ''' Entity kinds as GetKind returns them; 14 is a symbol or block.
    ''' </summary>
    Friend Enum ElementKind
        BLOCK = 14
    End Enum

    ''' <summary>
    ''' The line type of the older settings structures in modStructures.vb (ObjSettings,
    ''' XSectionSettings, CurveSettings): a CAD line-type id, 0 being the solid line of LineStyleArray.
    ''' </summary>
    Friend Enum LineStyles
        Solid = 0
    End Enum

End Module
