Module modMain

    ''' <summary>
    ''' The program's start: sets the globals nothing else sets, reads the settings, checks the
    ''' licence (StartProgram shows frmMain with the licence or welcome screen inside) and runs
    ''' frmMain's message loop.
    ''' </summary>
    <STAThread()> Friend Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)

        'the licence record's key and expected code
        udtGlobal.Program = "SNS8"
        'the release is the build date of this program's file, as yyyy-MM-dd (CheckForUpdate's form)
        udtGlobal.LastUpdate = IO.File.GetLastWriteTime(Reflection.Assembly.GetExecutingAssembly().Location).ToString("yyyy-MM-dd")
        'for errors raised before StatusChanged sets the full title
        udtGlobal.ProgramTitle = "Stitch-n-Stash"

        GetDataSources()
        LoadSettings()
        StartProgram()

        Application.Run(frmMain)
    End Sub

End Module
