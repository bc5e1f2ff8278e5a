Imports DalneNix

''' <summary>
''' The tray's "check for updates" (frmStart.setDalneNixUpdate) against an update.xml on this machine (file://), named by
''' Setup.cnf's UpdateServer. It reports by message box, which MsgBoxes.Answer answers with No, so nUpdate is not started.
''' </summary>
<TestFixture>
Public Class UpdateCheckTests
    Private App As String

    <SetUp>
    Public Sub SetUp()
        App = Path.Combine(Path.GetTempPath(), "updatecheck" & System.Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(App)
        Directory.CreateDirectory(Path.Combine(App, "Language"))
        File.WriteAllText(Path.Combine(App, "Language", "readme.txt"), "0123456789")
        DalnenixConfig.ProgramRunPath = App
        DalnenixConfig.ProgramLanguagePath = Path.Combine(TestContext.CurrentContext.TestDirectory, "Language")
        DalnenixConfig.LanguageFile = "Korean.xml"
        setLanguage()
    End Sub

    <TearDown>
    Public Sub TearDown()
        Directory.Delete(App, True)
    End Sub

    ' Runs the check as the tray menu does against an update.xml listing Language\readme.txt (no Version: its length
    ' less one is compared with Size, its time with Date) and returns what the check said.
    Private Function CheckForUpdates(Size As Long) As String
        File.WriteAllText(Path.Combine(App, "update.xml"),
            "<?xml version=""1.0"" encoding=""utf-8""?><nUpdate><Info><ProgramName>DalneNix</ProgramName></Info><Files>" &
            "<File Name=""readme.txt"" Size=""" & Size & """ Version="""" Date=""2001-01-01"" ServerPath=""/files"" InstallPath=""%AppPath%\Language"" />" &
            "</Files></nUpdate>")
        DalnenixConfig.UpdateServer = New Uri(Path.Combine(App, "update.xml")).AbsoluteUri
        Using f As New frmStart
            f.UseUpdateChk = True
            Return Answer(AddressOf f.setDalneNixUpdate)
        End Using
    End Function

    <Test>
    Public Sub SameFilesAreTheLatestVersion()
        Assert.AreEqual(gtLanguage.Msgbox.myVersionLast, CheckForUpdates(9))
    End Sub

    <Test>
    Public Sub ChangedFileOffersTheUpdate()
        Assert.AreEqual(gtLanguage.Msgbox.NewVersionUpdate & vbCrLf & vbCrLf, CheckForUpdates(20))
    End Sub
End Class
