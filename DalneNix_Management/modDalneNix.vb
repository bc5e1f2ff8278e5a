Module modDalneNix
    Public sProcessCommand As String = ""
    Public sProcessIDX As String = ""
    Public ProgramShutDown As Boolean = False    'ProgramShutDown

    ''' <summary>
    ''' Runs from frmStart.Load: reads the client's Setup.cnf and Config.cnf from the same program
    ''' folder, loads the language and every data file, then shows the management window.
    ''' </summary>
    Public Sub Main()
        DalnenixConfig.ProgramRunPath = Application.StartupPath
        ' The same defaults as the client's Main when Setup.cnf or its LanguageFile is missing.
        If SetupFileRead() = False Then DalnenixConfig.DataPath = "%Run%\Data"
        ' Setup.cnf also holds a ProgramRunPath; this program runs from its own folder.
        DalnenixConfig.ProgramRunPath = Application.StartupPath
        DalnenixConfig.ProgramDataPath = DalnenixConfig.DataPath
        DalnenixConfig.ProgramDataPath = Replace(DalnenixConfig.ProgramDataPath, "%Run%", DalnenixConfig.ProgramRunPath)
        DalnenixConfig.ProgramDataPath = Replace(DalnenixConfig.ProgramDataPath, "%Temp%", IO.Path.GetTempPath())
        DalnenixConfig.ProgramLanguagePath = DalnenixConfig.ProgramRunPath & "\Language"
        If DalnenixConfig.LanguageFile = "" Then DalnenixConfig.LanguageFile = "Korean.xml"
        ConfigFileRead()

        setLanguage()

        GroupFileRead()
        UserFileRead()
        NoteRead()
        ScheduleFileRead()
        KeyMacroFileRead()

        setLanguageMapeing()

        frmStart.Timer.Start()
        frmManagement.Show()
    End Sub
End Module
