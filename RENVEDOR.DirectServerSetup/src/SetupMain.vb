''' <summary>
''' The start of the setup program: reads the command line, then runs the wizard.
''' </summary>
Friend Module SetupMain

    <STAThread()>
    Friend Sub Main(ByVal args() As String)
        AppConfig.AutoStarted = Array.IndexOf(args, AppConfig.AutoStartArgument) >= 0
        Application.EnableVisualStyles()
        Application.Run(New WizardForm())
    End Sub

End Module
