Imports System.IO
Imports SettingsManager
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class SettingsTests
    <Fact>
    Public Sub CreatesFileFromTemplateAndReadsValues()
        ' Points XDG_CONFIG_HOME at a new folder and builds the file for version "1.0.0". The path
        ' must lie under that folder, and the template's version placeholder must be replaced.
        Dim dir As String = NewSettings()
        Assert.StartsWith(dir, Settings.SettingsPath)
        Dim text As String = File.ReadAllText(Settings.SettingsPath)
        Assert.Contains("""1.0.0""", text)
        Assert.DoesNotContain("%scs_version%", text)
        Assert.False(Settings.AgreementAccepted)
        ' Template defaults: width 1280, an empty culture and the agreement not accepted.
        Assert.Equal(1280, Settings.IdeLastWidth)
        Assert.Equal("", Settings.Culture)
    End Sub

    <Fact>
    Public Sub SetSettingValueRoundTrips()
        NewSettings()
        Settings.SetSettingValue("user_name", "Ann")
        Settings.SetSettingValue("dark_theme", "True")
        ' The writes go to the file, and this call reads them back into the properties. An unknown
        ' key must throw.
        Settings.SetSettingsInVariables()
        Assert.Equal("Ann", Settings.UserName)
        Assert.True(Settings.DarkTheme)
        Assert.ThrowsAny(Of Exception)(Sub() Settings.SetSettingValue("no_such_key", "x"))
    End Sub

    <Fact>
    Public Sub FileMissingAMarkerIsRebuilt()
        NewSettings()
        Settings.SetSettingValue("user_name", "Ann")
        ' Without an end marker the file fails the check, and CheckAndCreateSettingsFile rebuilds
        ' it from the template. The saved user name is therefore lost and reads back empty.
        File.WriteAllText(Settings.SettingsPath, File.ReadAllText(Settings.SettingsPath).Replace("#end ide-options", ""))
        Settings.CheckAndCreateSettingsFile(False, "1.0.0", "1.1")
        Dim text As String = File.ReadAllText(Settings.SettingsPath)
        Assert.Contains("#end ide-options", text)
        Assert.True(Settings.checkSettingsIntegrity(text))
        Settings.SetSettingsInVariables()
        Assert.Equal("", Settings.UserName)
    End Sub

    <Fact>
    Public Sub RecentProjects()
        NewSettings()
        ' Nothing before any entry exists. Adding a.scsln again keeps a single entry and makes it
        ' the last opened, listed before b.
        Assert.Null(Settings.GetLastOpenedRecentProjects())
        Settings.UpdateRecentProjects("/p/a.scsln")
        Settings.UpdateRecentProjects("/p/b.scsln")
        Settings.UpdateRecentProjects("/p/a.scsln")
        Assert.Equal({"/p/a.scsln", "/p/b.scsln"}, Settings.GetAllRecentProjects())
        Assert.Equal("/p/a.scsln", Settings.GetLastOpenedRecentProjects())
        Settings.DeleteRecentProjectFromSettingsFile("/p/a.scsln")
        Assert.Equal({"/p/b.scsln"}, Settings.GetAllRecentProjects())
        Settings.UpdateRecentProjects("/p/c.scsln")
        Settings.DeleteAllRecentProjectsFromSettingsFile()
        Assert.Empty(Settings.GetAllRecentProjects())
        ' After all entries are deleted, the file must still pass the integrity check.
        Assert.True(Settings.checkSettingsIntegrity(File.ReadAllText(Settings.SettingsPath)))
    End Sub

    <Fact>
    Public Sub SavedWindowLays()
        NewSettings()
        For i As Integer = 1 To 2
            ' Starting from 1, CheckSavedLayName must give SavedLay1 on the first pass and
            ' SavedLay2 once that name is stored.
            Dim name As String = Settings.CheckSavedLayName("SavedLay", Settings.GetIDEOptionsRange(), 1)
            Assert.Equal("SavedLay" & i, name)
            Settings.AddNewSavedWindowLay("saved-lay:['" & name & "', with:.layout_splitter1_distance = " & (i * 100) & ";]")
        Next
        Assert.Equal({"SavedLay1", "SavedLay2"}, Settings.GetAllSavedWindowLays())
        Assert.Contains("= 200;", Settings.GetSavedWindowLayOptions(2))
        ' The index counts from 1, so 3 is past the two entries and gives Nothing.
        Assert.Null(Settings.GetSavedWindowLayOptions(3))
        Settings.RenameSavedLayInSettings("SavedLay1", "Wide")
        Assert.True(Settings.CheckIfLayNameExists("Wide"))
        Assert.False(Settings.CheckIfLayNameExists("SavedLay1"))
        Settings.DeleteSavedLayFromSettings("SavedLay2")
        Assert.Equal({"Wide"}, Settings.GetAllSavedWindowLays())
    End Sub
End Class
