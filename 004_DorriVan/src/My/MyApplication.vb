' Handles the application's startup, second-launch and unhandled-exception events. Startup fills
' the shared global and style records with program identity values, registers skin assemblies,
' then runs the settings, culture, word-style, license and cleanup routines in a fixed order. Any
' startup failure is reported through GeneralError. A second launch only activates the running
' main form, and unhandled exceptions are reported without closing the application.
Option Explicit On

Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Diagnostics
Imports System.Reflection

Namespace My
Partial Class MyApplication
    Private Sub MyApplication_Startup(ByVal sender As System.Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
        Try
            udtGlobal.LastUpdate = "October 01, 2026"

            Dim asmFiles As Assembly

            udtGlobal.ProgramTitle = "PatternMaster Tailor Made v8"
            udtGlobal.Program = "PMT8"
            udtGlobal.ProgramExt = "PMT"
            udtGlobal.ProgramFlag = 3
            udtGlobal.ProgramShortName = "Tailor Made v8"
            udtGlobal.Assembly = "8.0.1.3"

            udtStyle.Gender = 1

            gbReleaseMode = True

            'needed to load dev component images
            asmFiles = GetType(DevExpress.UserSkins.BonusSkins).Assembly
            DevExpress.Skins.SkinManager.Default.RegisterAssembly(asmFiles)
            asmFiles = GetType(DevExpress.UserSkins.OfficeSkins).Assembly
            DevExpress.Skins.SkinManager.Default.RegisterAssembly(asmFiles)
            DevExpress.Skins.SkinManager.EnableFormSkins()
            DevExpress.Skins.SkinManager.EnableFormSkinsIfNotVista()
            DevExpress.Skins.SkinManager.EnableMdiFormSkins()

            ' Each following call runs only if every earlier step succeeded, because an exception
            ' skips the rest of the block.
            modSettings.GetDataSources()

            modUtilties.GetCurrentCulture()

            modSettings.LoadSettings()

            modWordStyles.SetWordCharacterStyles()

            modLicense.StartProgram()

            modUtilties.KillOldFiles()
        Catch ex As System.Exception
            ' GetCurrentMethod names this startup handler rather than the routine that actually
            ' threw.
            Dim ModName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ModName, ex)
        End Try
    End Sub

    Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
        ' A repeated launch reuses the running instance and brings its main form forward.
        My.Application.MainForm.Activate()
    End Sub

    Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
        Dim st = New StackTrace(e.Exception, True)
        ' Frame 0 of a stack trace built from the exception is the method where it was thrown, so
        ' the report names that method.
        Dim sf = st.GetFrame(0)
        Dim currentMethodName As System.Reflection.MethodBase = sf.GetMethod()

        Dim ModName As String = "Method: " & currentMethodName.Name
        Call GeneralError(ModName, e.Exception)

        ' Setting ExitApplication to False keeps the application open after the error is reported.
        e.ExitApplication = False
    End Sub

End Class
End Namespace
