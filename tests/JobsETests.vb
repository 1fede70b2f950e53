Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports SettingsManager
Imports TellaZo
Imports Xunit

''' <summary>
''' Jobs 18 to 21 and 23: window layouts, options, views, help and About, exit.
''' </summary>
Public Class JobsETests
    ''' <summary>
    ''' Saves the layout before changing the view, so that applying the saved entry has something to
    ''' undo. The asserts after the apply click expect the long menu, the explorer, the bottom panel
    ''' and the activities list to come back.
    ''' </summary>
    <Fact>
    Public Sub LayoutIsSavedAppliedRenamedAndDeleted()
        NewIdeProject()
        Dim w As StarlyCodeIDE = Ide()
        ' The save happens before the two view changes, so the stored entry holds the long menu
        ' shown and the bottom panel open.
        w.SaveLayMenu1.PerformClick()
        w.BtnShowExplorer.PerformClick()
        w.ViewActivitiesMenu1.PerformClick()
        Assert.False(w.PnlLongMenu.Visible)
        Assert.True(w.SplitContainer2.Panel2Collapsed)

        ' ApplyLayMenu1's items are read straight after its DropDownOpening handler runs by
        ' reflection. The first layout saved in a fresh settings file is expected to be named
        ' SavedLay1.
        Handler(w, "ApplyLayMenu1_DropDownOpening")
        Assert.Equal("SavedLay1", w.ApplyLayMenu1.DropDownItems(0).Text)
        w.ApplyLayMenu1.DropDownItems(0).PerformClick()
        Assert.True(w.PnlLongMenu.Visible)
        Assert.True(w.ExplorerTreeView.Visible)
        Assert.False(w.SplitContainer2.Panel2Collapsed)
        Assert.True(w.ListActivities.Visible)

        ' ManageWinLays reads the same settings file as the IDE. It is expected to list the entry
        ' just applied and to put its name in TextBox1.
        Dim f As New ManageWinLays()
        f.Show()
        Assert.Equal("SavedLay1", f.TextBox1.Text)
        ' A name that stands inside the option keys changes only the entry's name.
        For Each name In {"view", "Wide"}
            f.TextBox1.Text = name
            f.BtnRename.PerformClick()
        Next
        Assert.Equal({"Wide"}, Settings.GetAllSavedWindowLays())
        ' GetSavedWindowLayOptions takes a 1-based index. The key ".layout_view_longmenu" must
        ' still be there after the entry went through the name "view".
        Assert.Contains(".layout_view_longmenu = ", Settings.GetSavedWindowLayOptions(1))
        Assert.Equal("Wide", f.ListBox1.Items(0))
        ' Once the only entry is deleted, both the stored layouts and the list box must be empty.
        f.BtnDelete.PerformClick()
        Assert.Empty(Settings.GetAllSavedWindowLays())
        Assert.Equal(0, f.ListBox1.Items.Count)
        f.Dispose()
        CloseIde()
    End Sub

    <Fact>
    Public Sub OptionsSaveThemeAutoSaveAndValidator()
        NewIdeProject()
        Dim w As StarlyCodeIDE = Ide()
        ' ToolStripItem.Visible reads false while the menu is not displayed, so Available is used
        ' to read whether the item is set to be shown.
        Assert.True(w.DarkThemeMenu1.Available)
        w.DarkThemeMenu1.PerformClick()
        Assert.True(Settings.DarkTheme)
        ' Both menu strips must take the dark background from CustomColors at once, with no
        ' restart.
        Assert.Equal(PrivoTix.Widgets.CustomColors._dark_colorBackground, w.MenuTop.BackColor)
        Assert.Equal(PrivoTix.Widgets.CustomColors._dark_colorBackground, w.MenuBottom.BackColor)

        ' The inserted text makes the open document differ from disk, and a tick runs before
        ' auto-save is turned on. The check then reads the file at the path kept in the tab's Tag.
        w.CurrentTB.SelectedText = "<p>"
        Handler(w, "UpdateInterface_Tick")
        w.SaveAutoMenu1.PerformClick()
        Assert.True(Settings.SaveAuto)
        Assert.Contains("<p>", File.ReadAllText(w.TabControl1.SelectedItem.Tag.ToString()))

        ' The validator item toggles the error list entry. The first click needs a tick before the
        ' entry is available, while the second click hides it at once.
        w.CodeValidatorMenu1.PerformClick()
        Handler(w, "UpdateInterface_Tick")
        Assert.True(w.ViewErrorListMenu1.Available)
        w.CodeValidatorMenu1.PerformClick()
        Assert.False(w.ViewErrorListMenu1.Available)
        CloseIde()
    End Sub

    <Fact>
    Public Sub ItalianSavedIsShownAfterARestart()
        NewIdeProject()
        CloseIde()
        ' The values are written while no IDE is open, so the next start reads them as a restart
        ' would. Timer1 is stopped before disposing the splash, so it opens no further form.
        Settings.SetSettingValue("ui_culture", "it-IT")
        Settings.SetSettingValue("culture", "it-IT")
        Settings.SetSettingValue("user_language", "Italiano")
        Try
            Dim splash As New MainStart()
            splash.Show()
            splash.Timer1.Enabled = False
            splash.Dispose()
            ' Ide() always returns the default instance, so every check reads the one form built
            ' under the saved Italian culture.
            Ide().Show()
            Assert.Equal("Strumenti", Ide().ToolsMenu1.Text)
            Assert.True(Ide().ItalianLangMenu1.Checked)
            Assert.False(Ide().EnglishLangMenu1.Checked)
        Finally
            ' Finally puts en-US back on this thread and as the default for new threads, even when
            ' an assertion fails, so later tests do not run in Italian.
            CloseIde()
            Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-US")
            CultureInfo.DefaultThreadCurrentCulture = Thread.CurrentThread.CurrentCulture
            CultureInfo.DefaultThreadCurrentUICulture = Thread.CurrentThread.CurrentUICulture
        End Try
    End Sub

    <Fact>
    Public Sub SidebarButtonsBottomViewsAndTerminal()
        Dim dir As String = NewIdeProject()
        Dim w As StarlyCodeIDE = Ide()
        ' A first click on the toolbox button swaps the explorer for the toolbox list and checks
        ' its View item. A second click hides the long menu and leaves the splitter exactly at the
        ' sidebar width.
        w.BtnShowToolbox.PerformClick()
        Assert.True(w.ToolboxListView.Visible)
        Assert.False(w.ExplorerTreeView.Visible)
        Assert.True(w.ViewToolboxMenu1.Checked)
        w.BtnShowToolbox.PerformClick()
        Assert.False(w.PnlLongMenu.Visible)
        Assert.Equal(w.PnlSidebar.Width, w.SplitContainer1.SplitterDistance)
        w.BtnShowExplorer.PerformClick()
        Assert.True(w.ExplorerTreeView.Visible)
        ' Showing the explorer again must move the splitter past the sidebar width, so the long
        ' menu has room.
        Assert.True(w.SplitContainer1.SplitterDistance > w.PnlSidebar.Width)

        w.ToolLogcat.PerformClick()
        Assert.True(w.PnlLog.Visible)
        Assert.True(w.ViewLogcatMenu1.Checked)
        ' ViewLogcatMenu1 is checked at this point, so clicking it collapses the bottom panel. The
        ' activities item then reopens the panel with its list shown.
        w.ViewLogcatMenu1.PerformClick()
        Assert.True(w.SplitContainer2.Panel2Collapsed)
        w.ViewActivitiesMenu1.PerformClick()
        Assert.False(w.SplitContainer2.Panel2Collapsed)
        Assert.True(w.ListActivities.Visible)

        ' The terminal is started through the tests' own cmd script on PATH, which logs its
        ' arguments. The first logged line must change to the project folder returned by
        ' NewIdeProject.
        Assert.Contains("cd /d " & dir, Opened(Sub() w.ViewTerminalMenu1.PerformClick())(0))
        CloseIde()
    End Sub

    <Fact>
    Public Sub HelpLinksAndAboutOpen()
        NewIdeProject()
        Dim w As StarlyCodeIDE = Ide()
        ' All four clicks run before Opened waits for four logged lines. Both sides are sorted,
        ' because the separate opener processes may append their lines in any order.
        Dim given As String() = Opened(Sub()
                                           w.WebsiteMenu1.PerformClick()
                                           w.PrivacyMenu1.PerformClick()
                                           w.SampleProjectsMenu1.PerformClick()
                                           w.ContributeMenu1.PerformClick()
                                       End Sub, 4)
        Dim links As String() = {TellaZo.My.Resources.AppResources.link_norvivex, TellaZo.My.Resources.AppResources.link_privacy, TellaZo.My.Resources.AppResources.link_sample_projects, TellaZo.My.Resources.AppResources.link_paypal}
        Assert.Equal(links.OrderBy(Function(s) s), given.OrderBy(Function(s) s))

        w.InfoMenu1.PerformClick()
        ' InfoMenu1 shows the project's default About instance. It is disposed and set to Nothing
        ' at the end, so a later test gets a new one.
        Dim about As About = TellaZo.My.MyProject.Forms.About
        Assert.True(about.Visible)
        Dim v As Version = Reflection.Assembly.GetEntryAssembly().GetName().Version
        Assert.Equal($"Version {v.Major}.{v.Minor}.{v.Build}", about.LblVersion.Text)
        ' The click handler runs by reflection with empty link event arguments, and the opener
        ' must receive exactly the label's text.
        Assert.Equal(about.LblLink.Text, Opened(Sub() Handler(about, "LblLink_LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing)))(0))
        about.Dispose()
        TellaZo.My.MyProject.Forms.About = Nothing
        CloseIde()
    End Sub

    <Fact>
    Public Sub ExitSavesTheSize()
        NewIdeProject()
        ' With a 900 by 600 size that is not maximized, Exit must store both numbers and a false
        ' maximized flag in settings.
        Ide().Size = New Size(900, 600)
        Ide().ExitMenu1.PerformClick()
        Assert.Equal(900, Settings.IdeLastWidth)
        Assert.Equal(600, Settings.IdeLastHeight)
        Assert.False(Settings.IdeMaximized)
        CloseIde()
    End Sub

    ''' <summary>
    ''' A layout missing a key, or with a value that is not a number, is refused before anything
    ''' changes; the manager with no layouts offers neither rename nor delete, and ignores a blank
    ''' or unchanged name.
    ''' </summary>
    <Fact>
    Public Sub LayoutRules()
        NewIdeProject()
        Dim w As StarlyCodeIDE = Ide()
        ' A complete layout of five "key = value;" pairs. The two broken copies drop the splitter1
        ' key, or turn its value 300 into "wide".
        Dim good As String = ".layout_view_longmenu = False;.layout_bottom_view_collapsed = True;.layout_is_showed_pnl_activities = True;.layout_splitter2_distance = 200;.layout_splitter1_distance = 300;"
        Assert.ThrowsAny(Of Exception)(Sub() w.applyLayMenu(good.Replace(".layout_splitter1_distance = 300;", "")))
        Assert.ThrowsAny(Of Exception)(Sub() w.applyLayMenu(good.Replace("= 300;", "= wide;")))
        ' A new project starts with the long menu shown and the bottom panel open, so these checks
        ' show that neither refused call changed the view.
        Assert.True(w.PnlLongMenu.Visible)
        Assert.False(w.SplitContainer2.Panel2Collapsed)
        CloseIde()

        ' The manager reads a settings file that holds no layouts yet.
        Dim f As New ManageWinLays()
        f.Show()
        Assert.False(f.BtnRename.Enabled)
        Assert.False(f.BtnDelete.Enabled)
        f.Dispose()

        ' The entry is written in the stored form "saved-lay:['name', with:options]".
        Settings.AddNewSavedWindowLay("saved-lay:['Main', with:" & good & "]")
        f = New ManageWinLays()
        f.Show()
        ' A name of only spaces disables Rename. "Main " differs from the stored name only by a
        ' trailing space, and after the click the stored name must still be "Main".
        f.TextBox1.Text = "  "
        Assert.False(f.BtnRename.Enabled)
        f.TextBox1.Text = "Main "
        f.BtnRename.PerformClick()
        Assert.Equal({"Main"}, Settings.GetAllSavedWindowLays())
        f.Dispose()
    End Sub
End Class
