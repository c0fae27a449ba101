''' <summary>
''' Dialog styles passed to CustomBox: 1 Ok, 2 Yes/No, 3 Yes/No/Cancel.
''' </summary>
Friend Enum CustomBoxStyle
    gCUSTOM_BOX_OKAY = 1
    gCUSTOM_BOX_YES_NO = 2
    gCUSTOM_BOX_YES_NO_CANCEL = 3
End Enum

''' <summary>
''' glCurrUserTool value for no active tool.
''' </summary>
Friend Enum menuID
    gNO_TOOL = 0
End Enum

''' <summary>
''' User tool ids that the file routines set in glCurrUserTool.
''' </summary>
Friend Enum UserTools
    gUSER_TOOL_OPEN_DRAWING = 2086
End Enum

Module modToolConstants
    ''' <summary>
    ''' GetKind value of a symbol (a grouped pattern piece), as objSymbols.
    ''' </summary>
    Friend Const eKindSymbol As Integer = objSymbols
    ''' <summary>
    ''' The tool left current after Copy and Rotate: plain selection, with no user tool active, so
    ''' the next pick does not run the command again.
    ''' </summary>
    Friend Const eSELECTTOOL As Integer = menuID.gNO_TOOL
End Module
