''' <summary>
''' Holds state shared across modules: install-relative paths, the help-page divider, source and
''' connection strings, the dialog result, and integer codes for dialog styles, answers and program
''' variants.
''' </summary>
Module modGlobals
    Friend gsSystemPath As String = My.Application.Info.DirectoryPath
    Friend gsBlueDivider As String = "<div class=""style-blue-dashed"">==================================================</div>"
    Friend gsWinVer As String = My.Computer.Info.OSFullName
    Friend gsNewDBPath As String = gsSystemPath & "\Databases\"
    Friend gsChartsTO As String
    Friend gsPathFROM As String
    ''' <summary>
    ''' Written by the frmDialog buttons and returned by CustomBox.
    ''' </summary>
    Friend intMsgReturn As Integer
    Friend Const MsgBoxOk As Integer = 1
    Friend Const MsgBoxYesNo As Integer = 2
    Friend Const MsgBoxYesNoCancel As Integer = 3
    Friend Const MsgYes As Integer = 2
    Friend Const MsgNo As Integer = 1
    Friend Const PMB As Integer = 1
    Friend Const PMC As Integer = 2
    Friend Const PMT As Integer = 3
    Friend Const PMV As Integer = 4
    Friend Const PMK As Integer = 5

End Module
