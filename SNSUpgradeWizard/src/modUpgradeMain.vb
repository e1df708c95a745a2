Module modUpgradeMain

    ''' <summary>
    ''' Sets what the wizard reads but nothing else sets, reads the v8 settings (Upgraded) and
    ''' shows the wizard's window.
    ''' </summary>
    <STAThread()>
    Friend Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        udtGlobal.ProgramTitle = "Stitch-n-Stash v8 Upgrade Wizard"
        udtGlobal.SkinName = "Metropolis"
        udtGlobal.LastOpenPath = "C:\StitchNStash7"
        gsMaterialsData = "Data Source=" & gsSystemPath & "\Databases\SNS.sdf;"
        LoadSettings()
        Application.Run(frmUpgrade)
    End Sub

End Module
