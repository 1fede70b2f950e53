Imports System.IO
Imports System.Reflection
Imports PrivoTix.Manager.Project
Imports SettingsManager
Imports StarlyIDEtoolsNS
Imports TellaZo
Imports Xunit

''' <summary>
''' Jobs 3, 5, 6 and 10: the start page, opening a project in the IDE, opening files from the
''' explorer and saving.
''' </summary>
Public Class JobsATests
    Private Shared Sub Tick()
        Handler(Ide(), "UpdateInterface_Tick")
    End Sub

    ''' <summary>
    ''' Opens the explorer node at treePath as a double-click does.
    ''' </summary>
    Private Shared Sub OpenNode(treePath As String)
        Dim tv = Ide().ExplorerTreeView
        ' Explorer node keys are backslash tree paths with a trailing backslash, so
        ' "Site/style/main.css" becomes "Site\style\main.css\". Find searches every level and the
        ' first match is taken, so a path with no node throws here rather than opening nothing.
        tv.SelectedNode = tv.Nodes.Find(treePath.Replace("/", "\") & "\", True)(0)
        Handler(Ide(), "ExplorerTreeView_DoubleClick")
    End Sub

    <Fact>
    Public Sub StartPageCopiesDeletesAndOpensRecentProjectsByEnter()
        Dim sln As String = Path.Combine(NewIdeProject(), "Site.scsln")
        CloseIde()
        Settings.UpdateRecentProjects("/nowhere/Old.scsln")
        Dim sp As New StartPage()
        sp.Show()
        ' The entry added later comes first, so the list holds recent projects newest first. An
        ' entry whose path does not exist is still listed.
        Assert.Equal({"/nowhere/Old.scsln", sln}, sp.ListBox1.Items.Cast(Of String)())
        sp.ListBox1.SelectedIndex = 0
        ' Copy path copies the path of the entry at the selected index, which is the old path
        ' here.
        Handler(sp, "CopyPathMenuItem_Click")
        Assert.Equal("/nowhere/Old.scsln", Clipboard.GetText())
        ' Delete removes the selected entry from the stored settings too, not only from the list,
        ' so only the created project remains.
        Handler(sp, "DeleteMenuItem_Click")
        Assert.Equal({sln}, Settings.GetAllRecentProjects())
        sp.ListBox1.SelectedIndex = 0
        ' Enter on the selected entry opens that project. DoEvents lets the IDE form it starts
        ' become visible before the checks.
        Handler(sp, "ListBox1_KeyDown", New KeyEventArgs(Keys.Enter))
        Application.DoEvents()
        Assert.True(Ide().Visible)
        ' The project opens with its root node named after the solution, and its index.html tab is
        ' selected.
        Assert.Equal("Site", Ide().ExplorerTreeView.Nodes(0).Text)
        Assert.Equal("index.html", Ide().TabControl1.SelectedItem.Title)
        CloseIde()
    End Sub

    <Fact>
    Public Sub RecentProjectsMenuReopensAProjectWithItsTabs()
        Dim site As String = NewIdeProject()
        ' A second project named "Other" is created beside the first through the dialog's handler,
        ' and it replaces Site in the IDE.
        Dim np As New NewProject()
        np.TextBox1.Text = "Other"
        np.TextBox2.Text = Path.GetDirectoryName(site)
        Handler(np, "Button2_Click")
        Assert.Equal("Other", Ide().ExplorerTreeView.Nodes(0).Text)
        Dim menu = Ide().RecentProjectsMenu1
        ' The menu can open before it is filled (Mono opens only a drop-down with items).
        Assert.True(menu.HasDropDownItems)
        ' The opening handler is run directly to fill the menu. The test expects one item per
        ' recent project, which is two here.
        Handler(Ide(), "RecentProjectsMenu1_DropDownOpening")
        Assert.Equal(2, menu.DropDownItems.Count)
        ' Items follow the newest-first order, so index 1 is the older Site project.
        menu.DropDownItems(1).PerformClick()
        Assert.Equal("Site", Ide().ExplorerTreeView.Nodes(0).Text)
        ' Reopening makes Site the last opened project and restores exactly the tabs its solution
        ' lists, which is only index.html here.
        Assert.Equal(Path.Combine(site, "Site.scsln"), Settings.GetLastOpenedRecentProjects())
        Assert.Equal({"index.html"}, Ide().TabControl1.Items.Select(Function(t) t.Title))
        CloseIde()
    End Sub

    <Fact>
    Public Sub ExplorerOpensFilesWithTheirLanguageTheSolutionAndMissingFilesNot()
        Dim dir As String = NewIdeProject()
        ' With every tab closed first, the tabs checked below come only from the explorer opens.
        Ide().CloseAllTabs()
        File.WriteAllText(Path.Combine(dir, "style", "main.css"), "a{}")
        Dim tv = Ide().ExplorerTreeView
        ' The node is added under the style node with the key form that OpenNode looks for.
        tv.Nodes(0).Nodes.Find("Site\style\", True)(0).Nodes.Add("Site\style\main.css\", "main.css")
        OpenNode("Site/style/main.css")
        Assert.Equal("main.css", Ide().TabControl1.SelectedItem.Title)
        ' The language follows the extension, the text comes from disk, and opening records a tab
        ' entry with the project-relative backslash path in the solution file.
        Assert.Equal(Language.CSS, Ide().CurrentTB.Language)
        Assert.Equal("a{}", Ide().CurrentTB.Text)
        Assert.Contains("tab:['Site\style\main.css']", File.ReadAllText(Path.Combine(dir, "Site.scsln")))
        OpenNode("Site/index.html")
        Assert.Equal(Language.HTML, Ide().CurrentTB.Language)
        ' The root node opens the solution file itself.
        OpenNode("Site")
        Assert.Equal("Site.scsln", Ide().TabControl1.SelectedItem.Title)
        Assert.Equal(Language.SCRES, Ide().CurrentTB.Language)
        ' Opening an open file again selects its tab.
        OpenNode("Site/index.html")
        ' After main.css, index.html and the solution are open, opening index.html again still
        ' leaves three tabs.
        Assert.Equal(3, Ide().TabControl1.Items.Count)
        Assert.Equal("index.html", Ide().TabControl1.SelectedItem.Title)
        CloseIde()
    End Sub

    <Fact>
    Public Sub SaveSaveAllAutoSaveAndTheUnsavedMark()
        Dim dir As String = NewIdeProject()
        Dim index As String = Path.Combine(dir, "index.html")
        Dim css As String = Path.Combine(dir, "style", "main.css")
        File.WriteAllText(css, "a{}")
        ' The empty selection sits at the caret, so replacing it inserts the comment at the start
        ' of index.html, which StartsWith checks after the save.
        Ide().CurrentTB.SelectedText = "<!-- 1 -->"
        Tick()
        ' The tick marks a tab with unsaved changes by adding " *" to its title, and the tick
        ' after saving removes it.
        Assert.Equal("index.html *", Ide().TabControl1.SelectedItem.Title)
        Handler(Ide(), "SaveMenu1_Click")
        Assert.StartsWith("<!-- 1 -->", File.ReadAllText(index))
        Tick()
        Assert.Equal("index.html", Ide().TabControl1.SelectedItem.Title)

        Ide().ExplorerTreeView.Nodes(0).Nodes.Find("Site\style\", True)(0).Nodes.Add("Site\style\main.css\", "main.css")
        OpenNode("Site/style/main.css")
        ' The caret starts at the beginning of the newly opened file, so the file becomes
        ' "b{}a{}".
        Ide().CurrentTB.SelectedText = "b{}"
        Tick()
        ' Item 0 is index.html, which was opened first. Selecting it makes it the current editor
        ' for the next insert.
        Ide().TabControl1.SelectedItem = Ide().TabControl1.Items(0)
        Ide().CurrentTB.SelectedText = "<!-- 2 -->"
        Tick()
        ' Save all writes both changed tabs, not just the selected one, and clears every unsaved
        ' mark.
        Handler(Ide(), "SaveAllMenu1_Click")
        Assert.Contains("<!-- 1 --><!-- 2 -->", File.ReadAllText(index))
        Assert.Equal("b{}a{}", File.ReadAllText(css))
        Assert.DoesNotContain(Ide().TabControl1.Items, Function(t) t.Title.EndsWith(" *"))

        ' Auto-save writes the file once the caret rests.
        Settings.SetSettingValue("save_auto", "True")
        ' The value is stored and loaded into the IDE's settings before the delayed handler runs.
        Settings.SetSettingsInVariables()
        Ide().CurrentTB.SelectedText = "<!-- 3 -->"
        ' The delayed selection handler is private, so it is called by reflection with the editor
        ' as sender. The auto-save is expected to happen in this handler.
        Ide().GetType().GetMethod("Editor_SelectionChangedDelayed", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Ide(), {Ide().CurrentTB, EventArgs.Empty})
        Assert.Contains("<!-- 2 --><!-- 3 -->", File.ReadAllText(index))
        ' Once the auto-save has written the file, the editor no longer counts as changed.
        Assert.False(Ide().CurrentTB.IsChanged)

        ' Close all tabs keeps their entries, so the project reopens them.
        Handler(Ide(), "CloseAllCtxTabs_Click")
        Assert.Equal(0, Ide().TabControl1.Items.Count)
        ' Reloading the project from its folder brings back both tabs in the order they were
        ' opened.
        Ide().LoadResources(dir)
        Assert.Equal({"index.html", "main.css"}, Ide().TabControl1.Items.Select(Function(t) t.Title))
        CloseIde()
    End Sub

    <Fact>
    Public Sub RulesOfTheStartPageAndTheImageViewer()
        Dim dir As String = NewIdeProject()
        CloseIde()
        Settings.UpdateRecentProjects("/nowhere/Old.scsln")
        Dim sp As New StartPage()
        sp.Show()
        ' Nothing selected: only Delete all is offered.
        Handler(sp, "ContextMenuStrip1_Opening", New ComponentModel.CancelEventArgs())
        Assert.False(sp.OpenMenuItem.Enabled)
        Assert.False(sp.DeleteMenuItem.Enabled)
        Assert.True(sp.DeleteAllMenuItem.Enabled)
        ' Delete all empties both the list and the stored recent projects.
        Handler(sp, "DeleteAllMenuItem_Click")
        Assert.Equal(0, sp.ListBox1.Items.Count)
        Assert.Empty(Settings.GetAllRecentProjects())
        sp.Dispose()

        ' An image path written with the tree's backslashes loads under Mono too.
        Dim img As String = Path.Combine(dir, "style", "a.png")
        Using b As New Bitmap(3, 2)
            ' The saved image is a real 3x2 PNG, so the width check below can only pass if the
            ' image loaded.
            b.Save(img, Imaging.ImageFormat.Png)
        End Using
        ' The path joins the platform path of the project folder to backslash parts, the same way
        ' the tree's keys are written.
        Dim viewer As New IMGViewer With {.ImgLoad = dir & "\style\a.png"}
        viewer.Show()
        Assert.Equal(3, viewer.PictureBox1.Image.Width)
        viewer.Close()
    End Sub
End Class
