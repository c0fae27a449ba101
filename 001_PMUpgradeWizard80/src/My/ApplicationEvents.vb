Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Runs before the main form is made. GetDataSources picks the edition from the .ini beside
        ''' the exe and builds gsChartsTO, which modFieldUpdate takes when it first starts up. The
        ''' forms set their skin from udtGlobal.SkinName, the skin the designer's DefaultLookAndFeel
        ''' names.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            GetDataSources()
            udtGlobal.SkinName = "Metropolis"
        End Sub

    End Class

End Namespace
