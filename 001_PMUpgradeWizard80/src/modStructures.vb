' Declares NewGlobalSetting, one record of program identity, upgrade state and window and print
' preferences, and its shared instance udtGlobal, which GetDataSources fills with the detected
' program and VerifyPath and BeginUpgrade update.
Imports FocusedTextBox

Module modStructures
    Friend udtGlobal As NewGlobalSetting
    Friend Structure NewGlobalSetting
        Dim Program As String
        Dim ProgramTitle As String
        Dim SkinName As String
        Dim ProgramFlag As Integer
        Dim ProgramShortName As String
        Dim ProgramExt As String
        Dim ProgramAbbr As String
        Dim Upgraded As Boolean
        Dim iVersionFrom As Integer
        Dim WindowState As Integer
        Dim LastOpenPath As String
        Dim formMainSize As Size
        Dim formMainPt As Point
        Dim formHelpSize As Size
        Dim formHelpPt As Point
        Dim formTextPt As Point
        Dim formDockerPt As Point
        Dim formTapeMeasPt As Point
        Dim PrintSquare As Boolean
        Dim ShowSuperTips As Boolean
    End Structure

End Module
