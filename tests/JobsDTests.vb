Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports PrivoTix.Widgets
Imports SettingsManager
Imports TellaZo
Imports TellaZo.My.Resources
Imports Xunit

''' <summary>
''' Jobs 15, 16, 17 and 22: export, run, the web server and the tray icon. What the program hands
''' to the desktop's opener is caught by the tests' own xdg-open (TestEnv.Opened).
''' </summary>
Public Class JobsDTests
    ''' <summary>Runs the action and returns the path or address it asked the opener to open.</summary>
    Private Shared Function Shown(action As Action) As String
        ' The first captured argument is taken, and backslashes become slashes, so paths and
        ' addresses compare alike.
        Return Opened(action)(0).Replace("\", "/")
    End Function

    ''' <summary>Sets the folder the export dialog would give, then runs the export timer's ticks.</summary>
    Private Shared Sub Export(target As String, ticks As Integer)
        ' PathToExport is private, so it is set by reflection. The export moves one step per tick,
        ' and the count must cover every step: 100 for a full export, fewer where it stops early.
        GetType(StarlyCodeIDE).GetField("PathToExport", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Ide(), target)
        For i As Integer = 1 To ticks
            Handler(Ide(), "TimerExportProject_Tick")
        Next
    End Sub

    <Fact>
    Public Sub ExportCopiesTheListedFoldersAndFilesLoggingEachStep()
        Dim dir As String = NewIdeProject()
        ' The target is a sibling of the project folder. When it finishes, the export opens the
        ' new folder named after the solution root.
        Dim target As String = Path.Combine(Path.GetDirectoryName(dir), "out")
        Directory.CreateDirectory(target)
        Assert.Equal(Path.Combine(target, "Site"), Shown(Sub() Export(target, 100)))
        ' Folders and files are copied with their contents, and the solution file is left out.
        Assert.True(Directory.Exists(Path.Combine(target, "Site", "style")))
        Assert.Equal(File.ReadAllText(Path.Combine(dir, "index.html")), File.ReadAllText(Path.Combine(target, "Site", "index.html")))
        Assert.False(File.Exists(Path.Combine(target, "Site", "Site.scsln")))
        Assert.Contains(AppResources.info_export_creating_folder, Ide().Logcat.Text)
        ' The copy message is matched with the file name filled in and %path% removed, so for a
        ' root file the logged path part must be empty.
        Assert.Contains(AppResources.info_export_copying_file.Replace("%filename%", "index.html").Replace("%path%", ""), Ide().Logcat.Text)
        Assert.Contains(AppResources.info_export_comp_completed, Ide().Logcat.Text)
        ' After completing, the export menu is enabled again and the progress bar is back at 0.
        Assert.True(Ide().ExportMenu1.Enabled)
        Assert.Equal(0, Ide().ProgressBarBtStrip1.Value)
        CloseIde()
    End Sub

    <Fact>
    Public Sub RunOpensTheCurrentPageInTheBrowser()
        Dim dir As String = NewIdeProject()
        ' With the web server off, running opens the page file from disk.
        Assert.Equal(Path.Combine(dir, "index.html"), Shown(Sub() Handler(Ide(), "RunReleaseMenu1_Click")))
        ' Without a web server a PHP page can still be run, so that it asks to configure one; CSS cannot.
        Ide().CurrentTB.Language = StarlyIDEtoolsNS.Language.PHP
        ' The tick sets whether Run is enabled from the editor's language.
        Handler(Ide(), "UpdateInterface_Tick")
        Assert.True(Ide().RunReleaseMenu1.Enabled)
        Ide().CurrentTB.Language = StarlyIDEtoolsNS.Language.CSS
        Handler(Ide(), "UpdateInterface_Tick")
        Assert.False(Ide().RunReleaseMenu1.Enabled)
        CloseIde()
    End Sub

    <Fact>
    Public Sub WebServerIsConfiguredUsedAndRunOnLocalhost()
        Dim dir As String = NewIdeProject()
        Dim www As String = Path.Combine(Path.GetDirectoryName(dir), "www")
        Directory.CreateDirectory(www)
        ' A listener on port 0 is given a free port by the system. It is stopped at once so the
        ' PHP server can bind that port.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port As String = CType(l.LocalEndpoint, Net.IPEndPoint).Port.ToString()
        l.Stop()
        ' PHP's built-in server serves the www folder, and timeout ends it after 60 seconds even
        ' if the kill below never runs.
        Dim php As Process = Process.Start("timeout", "60 php -S 127.0.0.1:" & port & " -t """ & www & """")
        Try
            Dim setup As New SetupPath()
            setup.Show()
            setup.txtDir.Text = Path.Combine(www, "StarlyCode")
            setup.txtPort.Text = port
            setup.CheckBox1.Checked = True
            ' The setup handler creates the StarlyCode folder with index.php, turns the web server
            ' on and stores its address with the chosen port.
            Handler(setup, "Button1_Click")
            Assert.True(File.Exists(Path.Combine(www, "StarlyCode", "index.php")))
            Assert.True(Settings.UseWebServer)
            Dim address As String = "http://localhost:" & port & "/StarlyCode/"
            Assert.Equal(address, Settings.LocalhostAddress)
            ' The loop waits up to 50 tries of 100 ms for the server to answer before any page is
            ' run through it.
            For i As Integer = 1 To 50
                If ManageWebServer.IsWebServerOk(Settings.LocalhostDir, port, address) Then Exit For
                Thread.Sleep(100)
            Next

            ' Run on localhost opens the folder's index.php. Running the page copies the project
            ' below the server folder, without its solution file, and opens its address.
            Assert.Equal(address & "index.php", Shown(Sub() Handler(Ide(), "RunLocalhostMenu1_Click")))
            Assert.Equal(address & "Site/index.html", Shown(Sub() Handler(Ide(), "RunReleaseMenu1_Click")))
            Assert.True(File.Exists(Path.Combine(www, "StarlyCode", "Site", "index.html")))
            Assert.False(File.Exists(Path.Combine(www, "StarlyCode", "Site", "Site.scsln")))

            ' The tick shows the stored setting in the menu. Unchecking the menu turns the setting
            ' off straight away, and running opens the file from disk again.
            Handler(Ide(), "UpdateInterface_Tick")
            Assert.True(Ide().UseWebServerMenu1.Checked)
            Ide().UseWebServerMenu1.Checked = False
            Assert.False(Settings.UseWebServer)
            Assert.Equal(Path.Combine(dir, "index.html"), Shown(Sub() Handler(Ide(), "RunReleaseMenu1_Click")))
        Finally
            ' The Finally block ends the server and closes the IDE even when a check fails.
            Process.Start("kill", php.Id.ToString()).WaitForExit()
            CloseIde()
        End Try
    End Sub

    <Fact>
    Public Sub TrayIconClickShowsTheIdeAndItsMenuRunsAndExits()
        Dim dir As String = NewIdeProject()
        Dim f As StarlyCodeIDE = Ide()
        Assert.True(f.Notify1.Visible)
        f.WindowState = FormWindowState.Minimized
        ' A left click on the tray icon restores a minimized IDE to its normal window state.
        Handler(f, "Notify1_MouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal(FormWindowState.Normal, f.WindowState)
        Assert.Equal(Path.Combine(dir, "index.html"), Shown(Sub() f.RunReleaseCtxNotify.PerformClick()))
        ' Exiting from the tray menu disposes the form and stores its width in the settings.
        f.Width = 900
        f.ExitCtxNotify.PerformClick()
        Assert.True(f.IsDisposed)
        Assert.Equal(900, Settings.IdeLastWidth)
        CloseIde()
    End Sub

    <Fact>
    Public Sub ExportRefusesTheProjectsOwnFolderAndACorruptSolution()
        Dim dir As String = NewIdeProject()
        ' A target of the project folder's parent is refused. The error is logged, and the menu
        ' and progress bar are reset as after a finished export.
        Export(Path.GetDirectoryName(dir), 15)
        Assert.Contains(AppResources.error_export_same_directory, Ide().Logcat.Text)
        Assert.True(Ide().ExportMenu1.Enabled)
        Assert.Equal(0, Ide().ProgressBarBtStrip1.Value)

        ' A file where the exported folder would go stops the export with its error.
        Dim target As String = Path.Combine(Path.GetDirectoryName(dir), "out")
        Directory.CreateDirectory(target)
        ' A plain file named Site blocks the folder the export would create. Clearing the log
        ' first keeps the earlier error out of this check.
        File.WriteAllText(Path.Combine(target, "Site"), "")
        Ide().Logcat.Text = ""
        Export(target, 15)
        Assert.Contains(AppResources.error_export_comp_failed, Ide().Logcat.Text)
        Assert.True(Ide().ExportMenu1.Enabled)
        Assert.Equal(0, Ide().ProgressBarBtStrip1.Value)

        ' A solution file holding only this single line is reported as corrupt within 5 ticks.
        File.WriteAllText(Path.Combine(dir, "Site.scsln"), "#scs-data")
        Export(Path.GetDirectoryName(dir), 5)
        Assert.Contains(AppResources.error_export_solution_corrupted, Ide().Logcat.Text)
        Assert.Equal(0, Ide().ProgressBarBtStrip1.Value)
        CloseIde()
    End Sub

    <Fact>
    Public Sub ExportWarnsOfAMissingFileAndKeepsEntriesInsideTheFolders()
        Dim dir As String = NewIdeProject()
        Dim sln As String = Path.Combine(dir, "Site.scsln")
        ' A file entry for a missing file and a folder entry pointing above the project are each
        ' placed just before the end marker of their section.
        File.WriteAllText(sln, File.ReadAllText(sln).Replace("#end project-files", "file:['Site\gone.css']" & vbLf & "#end project-files").Replace("#end project-folders", "folder:['..\outside']" & vbLf & "#end project-folders"))
        Dim target As String = Path.Combine(Path.GetDirectoryName(dir), "out")
        Directory.CreateDirectory(target)
        ' The export runs inside Shown so that the opener it calls at the end is caught.
        Shown(Sub() Export(target, 100))
        ' Only the text before the first % left after filling in the file name is matched, since
        ' the warning can hold more placeholders after it.
        Assert.Contains(AppResources.warning_export_file_not_found.Replace("%filename%", "gone.css").Split("%"c)(0), Ide().Logcat.Text)
        Assert.Contains(AppResources.info_export_comp_completed, Ide().Logcat.Text)
        Assert.True(File.Exists(Path.Combine(target, "Site", "index.html")))
        ' The entry pointing above the project creates no folder outside the target, and the
        ' export still completes.
        Assert.False(Directory.Exists(Path.Combine(target, "..", "outside")))
        CloseIde()
    End Sub
End Class
