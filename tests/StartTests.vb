Imports System.IO
Imports System.Threading
Imports PrivoTix
Imports SettingsManager
Imports TellaZo
Imports Xunit

''' <summary>
''' Jobs 1, 2 and 4: the start, the first run and a new project.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartCreatesSettingsAppliesCultureAndFindsTheProgramFiles()
        ' The new config folder has no settings file, so the start must create one. DoEvents
        ' processes the messages queued by Show.
        NewAppData()
        Dim splash As New MainStart()
        splash.Show()
        Application.DoEvents()
        ' The DLL check passed, so the timer that opens the next form runs.
        Assert.True(splash.Timer1.Enabled)
        ' Stopping the timer before disposing keeps the next form from opening during the test.
        splash.Timer1.Enabled = False
        splash.Dispose()
        Assert.True(File.Exists(Settings.SettingsPath))
        ' With no culture saved, the start stores en-US and applies it to the thread's UI culture.
        Assert.Equal("en-US", Settings.UICulture)
        Assert.Equal("en-US", Thread.CurrentThread.CurrentUICulture.Name)
    End Sub

    <Fact>
    Public Sub ProgramFilesCheckFailsWithOneFileMissing()
        ' A copy of the test output folder passes the check, and removing one DLL must make it
        ' fail.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "scs-bin-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        For Each f As String In Directory.GetFiles(AppContext.BaseDirectory)
            File.Copy(f, Path.Combine(dir, Path.GetFileName(f)))
        Next
        Assert.True(Manager.Software.areAllDllsPresents(dir))
        File.Delete(Path.Combine(dir, "StarlyIDEtools.dll"))
        Assert.False(Manager.Software.areAllDllsPresents(dir))
    End Sub

    <Fact>
    Public Sub FirstRunSavesTheUserOnlyAfterAccepting()
        NewSettings()
        Dim f As New FirstRun()
        f.Show()
        f.TxtName.Text = "Ann"
        f.TxtSurname.Text = "Lee"
        ' Continue stays disabled with the names filled in until the agreement is accepted.
        ' StartPage's default instance is cleared afterwards for later tests.
        Assert.False(f.BtnContinue.Enabled)
        f.RadioAccept.Checked = True
        f.BtnContinue.PerformClick()
        Settings.SetSettingsInVariables()
        Assert.True(Settings.AgreementAccepted)
        Assert.Equal("Ann", Settings.UserName)
        Assert.Equal("Lee", Settings.UserSurname)
        Assert.True(TellaZo.My.MyProject.Forms.StartPage.Visible)
        TellaZo.My.MyProject.Forms.StartPage = Nothing
    End Sub

    <Fact>
    Public Sub NewProjectOpensTheIdeOnItsIndexPage()
        ' The project "Site" must get a solution file, a style folder and an index.html titled
        ' with its name, open as the only HTML tab, and be recorded as the last opened project.
        Dim dir As String = NewIdeProject()
        Assert.True(File.Exists(Path.Combine(dir, "Site.scsln")))
        Assert.True(Directory.Exists(Path.Combine(dir, "style")))
        Assert.Contains("<title>Site</title>", File.ReadAllText(Path.Combine(dir, "index.html")))
        Assert.Equal(1, Ide().TabControl1.Items.Count)
        Assert.Equal("index.html", Ide().TabControl1.SelectedItem.Title)
        Assert.Equal(StarlyIDEtoolsNS.Language.HTML, Ide().CurrentTB.Language)
        Assert.Equal(Path.Combine(dir, "Site.scsln"), Settings.GetLastOpenedRecentProjects())
        CloseIde()
    End Sub
End Class
