Option Explicit On
Option Strict On

Imports System
Imports System.Windows.Forms

''' <summary>
''' Per-edition codes, web links and local paths, keyed on udtGlobal.ProgramFlag or
''' udtGlobal.Program.
''' </summary>
Module modGetLicenseCodes

#Region "Fields"

#End Region

#Region "Methods"

    ''' <summary>
    ''' For a ProgramFlag outside 1 to 5, both ByRef arguments keep whatever the caller passed in.
    ''' </summary>
    Friend Sub GetCodes(ByRef sPassword As String, ByRef lTriggerCode As Integer)

        'sPassword and TriggerCode are fixed for each program; they are used to generate the Temp Job password
        'to keep the ward book dates from being updated; make sure these values do not change unless instructed to change them in
        'PMDirector.  To change them in PMDirector, click Edit/Change Programs; make sure the selected program (Program.Ini) is correct.

        'to help us make updates please give your users the Update Code that is shown on the
        'Program Help screen; this Update Code is generated inside the program and is based on the
        'program code here, the ward book dates, and the selling location ID

        'To retrieve the Register Code that this program generates you need the Update Code plus the
        'PM-Library registry password
        'Make sure you have installed PM-Library before trying to generate a Register Code

        Select Case udtGlobal.ProgramFlag
            Case 1    'pmboutique

                sPassword = "<PMBOUTIQUE_PASSWORD>"
                lTriggerCode = 48751

            Case 2    'pmchildsplay

                sPassword = "<PMCHILDSPLAY_PASSWORD>"
                lTriggerCode = 32821

            Case 5    'pmknits

                sPassword = "<PMKNITS_PASSWORD>"
                lTriggerCode = 33588

            Case 3    'bralevex

                sPassword = "<BRALEVEX_PASSWORD>"
                lTriggerCode = 27733

            Case 4    'pmcurves 

                sPassword = "<PMCURVES_PASSWORD>"
                lTriggerCode = 34259

        End Select

    End Sub

    Friend Function GetDownloadLink() As String

        ' The Case order does not follow the flag values. Each flag maps to exactly one page.
        Select Case udtGlobal.ProgramFlag

            Case 1  'PMBoutique.ini
                Return "https://www.patternupdates.example/Updates/PMBoutique8.html"

            Case 2  'PMChildsPlay.ini
                Return "https://www.patternupdates.example/Updates/PMChildsPlay8.html"

            Case 5  'PMKnits.ini
                Return "https://www.patternupdates.example/Updates/PMKnits8.html"

            Case 3  'BraleVex.ini
                Return "https://www.patternupdates.example/Updates/DorriVan.html"

            Case 4  'PMCurves.ini
                Return "https://www.patternupdates.example/Updates/PMCurves8.html"

            ' An unknown flag gives an empty string, which callers must check before opening it.
            Case Else
                Return String.Empty

        End Select

    End Function

    Friend Function GetINIFile() As String

        ' No folder is prefixed, unlike GetIconFile. For example, Program "PMKnits" gives just
        ' "PMKnits.ini".
        Return udtGlobal.Program & ".ini"

    End Function

    Friend Function GetIconFile() As String

        ' For Program "PMKnits" this is gsSystemPath followed by "\PMKnits64.ico". The file is not
        ' checked for existence here.
        Return gsSystemPath & "\" & udtGlobal.Program & "64.ico"

    End Function

    Friend Function GetReleaseNotesLink() As String

        Return "https://www.patternupdates.example/Updates/PM8ReleaseNotes.html"

    End Function

    Friend Function GetVersionLink() As String

        ' The page name is Program followed by "Update.html". For example, "PMKnits" gives
        ' "PMKnitsUpdate.html".
        Return "https://www.patternupdates.example/Updates/version/" & udtGlobal.Program & "Update.html"

    End Function

    Friend Function GetEULALink() As String

        Return gsSystemPath & "\Help\PMEula.pdf"

    End Function

#End Region

End Module
