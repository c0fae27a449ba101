''' <summary>
''' The test assembly also runs as a program for the one job that ends the process, Done: it starts
''' the wizard through its own entry point (the application framework and its Startup) in the
''' install folder given, answers its messages, and presses Done.
''' </summary>
Friend Module DoneRunner

    <STAThread>
    Friend Sub Main(ByVal args() As String)
        gsSystemPath = args(0)
        gsNewDBPath = gsSystemPath & "\Databases\"
        ' Made on this thread, so its timer ticks in the wizard's message loop.
        Dim drv As New FormDriver With {.PressDone = True}
        GetType(PMUpgradeWizard80.frmUpgrade).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
        ' Reached only if the wizard's loop ends without ending the process.
        Console.WriteLine("wizard returned")
        Environment.Exit(3)
    End Sub

End Module
