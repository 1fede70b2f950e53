Imports System.IO
Imports System.Reflection
Imports TellaZo
Imports Xunit

''' <summary>
''' Jobs 7 and 8: the explorer's edits and helpers, through the IDE's handlers on a new project.
''' </summary>
Public Class JobsBTests
    ''' <summary>Selects the node at the given tree path (from the root) and returns it.</summary>
    Private Shared Function Pick(ParamArray names() As String) As TreeNode
        ' Each name is matched against the Text of a child at one level only, starting below the
        ' root, and First throws if a name is missing. With no names the root itself is selected,
        ' which the tests use to add items at the top of the project.
        Dim node As TreeNode = Ide().ExplorerTreeView.Nodes(0)
        For Each n In names
            node = node.Nodes.Cast(Of TreeNode).First(Function(c) c.Text = n)
        Next
        Ide().ExplorerTreeView.SelectedNode = node
        Return node
    End Function

    ''' <summary>
    ''' Ends the label edit the handler started with the label typed (closing the edit box); the tree,
    ''' as it does, takes the label unless the handler cancels.
    ''' </summary>
    Private Shared Sub Label(label As String)
        Dim node As TreeNode = Ide().ExplorerTreeView.SelectedNode
        ' The args carry the selected node, so a handler that started an edit must leave its new
        ' node selected. A Nothing label is passed to the handler as it is.
        Dim e As New NodeLabelEditEventArgs(node, label)
        Handler(Ide(), "ExplorerTreeView_AfterLabelEdit", e)
        node.EndEdit(True)
        If Not e.CancelEdit Then node.Text = label
    End Sub

    Private Shared Function Sln(dir As String) As String
        ' The file is read again on each call, so the checks see what the handlers last wrote to
        ' disk.
        Return File.ReadAllText(Path.Combine(dir, "Site.scsln"))
    End Function

    Private Shared Function Tabs() As String()
        ' The titles come in tab order, so the checks compare both which tabs are open and in what
        ' order.
        Return Ide().TabControl1.Items.Cast(Of MultiTabStrip.MTabStripItem).Select(Function(t) t.Title).ToArray()
    End Function

    <Fact>
    Public Sub NewFolderFileSvgAndRenamesKeepDiskTreeSolutionAndTabsInStep()
        Dim dir As String = NewIdeProject()
        Pick("style")
        ' The new folder is created on disk at once, before any label is typed, under the name
        ' "New Folder" with a number.
        Handler(Ide(), "NewFolderCtxExplorer_Click")
        Assert.True(Directory.Exists(Path.Combine(dir, "style", "New Folder1")))
        ' Renaming moves the folder on disk and rewrites its folder entry in the solution.
        Label("js")
        Assert.True(Directory.Exists(Path.Combine(dir, "style", "js")))
        Assert.Contains("folder:['Site\style\js']", Sln(dir))

        ' The new folder is still selected, so the new file goes inside it as File1.sc until it is
        ' renamed.
        Handler(Ide(), "NewFileMenu1_Click")
        Assert.True(File.Exists(Path.Combine(dir, "style", "js", "File1.sc")))
        ' Renaming the new file leaves it open: its file entry, tab entry and tab title all take
        ' the new name, and its tab follows index.html.
        Label("app.js")
        Assert.True(File.Exists(Path.Combine(dir, "style", "js", "app.js")))
        Assert.Contains("file:['Site\style\js\app.js']", Sln(dir))
        Assert.Contains("tab:['Site\style\js\app.js']", Sln(dir))
        Assert.Equal({"index.html", "app.js"}, Tabs())

        ' With the root selected, the SVG goes into the project folder, and after the rename its
        ' node stays selected.
        Pick()
        Handler(Ide(), "NewSVGMenu1_Click")
        Label("style.svg")
        Assert.True(File.Exists(Path.Combine(dir, "style.svg")))
        Assert.Contains("file:['Site\style.svg']", Sln(dir))
        Assert.Equal("style.svg", Ide().ExplorerTreeView.SelectedNode.Text)

        ' The folder's open tab closes and leaves the solution's tab list; the root's style.svg,
        ' whose path begins like the folder's, keeps its entries.
        Pick("style")
        ' Renaming style moves its whole subtree: the nested folder and file entries are rewritten
        ' under assets, while app.js's tab entry is dropped rather than renamed. The checks for
        ' "style\" and "style']" find no old entry left, and neither string matches "style.svg".
        Handler(Ide(), "RenameCtxExplorer_Click")
        Label("assets")
        Assert.True(File.Exists(Path.Combine(dir, "assets", "js", "app.js")))
        Assert.False(Directory.Exists(Path.Combine(dir, "style")))
        Assert.Contains("folder:['Site\assets\js']", Sln(dir))
        Assert.Contains("file:['Site\assets\js\app.js']", Sln(dir))
        Assert.DoesNotContain("tab:['Site\assets", Sln(dir))
        Assert.DoesNotContain("style\", Sln(dir))
        Assert.DoesNotContain("style']", Sln(dir))
        Assert.Contains("tab:['Site\style.svg']", Sln(dir))
        Assert.Equal({"index.html", "style.svg"}, Tabs())
        ' The js node is found beneath the renamed assets node.
        Assert.Equal("js", Pick("assets", "js").Text)
        CloseIde()
    End Sub

    <Fact>
    Public Sub HelpersCopyPathsOpenTheFolderAndExpandOrCollapse()
        Dim dir As String = NewIdeProject()
        Pick("index.html")
        ' The plain copy gives the full disk path, while the web copy gives the root name and the
        ' path below it with forward slashes.
        Handler(Ide(), "CopyPathCtxExplorer_Click")
        Assert.Equal(Path.Combine(dir, "index.html"), Clipboard.GetText())
        Handler(Ide(), "CopyWebPathCtxExplorer_Click")
        Assert.Equal("Site/index.html", Clipboard.GetText())
        ' Opened captures what the handler hands to the desktop opener. For a file node it is the
        ' folder that holds the file, here the project folder.
        Assert.Equal(dir, Opened(Sub() Handler(Ide(), "OpenInExplorerCtxExplorer_Click"))(0))
        ' Collapse all and expand all act on the whole tree, and the root node is checked for
        ' each.
        Handler(Ide(), "CollapseAllCtxExplorer_Click")
        Assert.False(Ide().ExplorerTreeView.Nodes(0).IsExpanded)
        Handler(Ide(), "ExpandAllCtxExplorer_Click")
        Assert.True(Ide().ExplorerTreeView.Nodes(0).IsExpanded)
        CloseIde()
    End Sub

    <Fact>
    Public Sub RenamingAnOpenFileReopensItUnderTheNewNameAndClosingItDropsItsEntry()
        Dim dir As String = NewIdeProject()
        Pick("index.html")
        ' Renaming an open file leaves it in one tab under its new name, and no trace of
        ' index.html is left anywhere in the solution.
        Handler(Ide(), "RenameCtxExplorer_Click")
        Label("home.html")
        Assert.True(File.Exists(Path.Combine(dir, "home.html")))
        Assert.Equal({"home.html"}, Tabs())
        Assert.Contains("tab:['Site\home.html']", Sln(dir))
        Assert.DoesNotContain("index.html", Sln(dir))

        Dim item = Ide().TabControl1.Items(0)
        ' Running the closing handler on the only tab removes its tab entry, so the solution holds
        ' no tab entry at all.
        Handler(Ide(), "TabControl1_TabStripItemClosing", New MultiTabStrip.TabStripItemClosingEventArgs(item))
        Assert.DoesNotContain("tab:[", Sln(dir))
        CloseIde()
    End Sub

    <Fact>
    Public Sub EmptyLabelKeepsTheNameAndNewItemsTakeTheFirstFreeNumber()
        Dim dir As String = NewIdeProject()
        Pick()
        Handler(Ide(), "NewFileMenu1_Click")
        ' A Nothing label and an empty label both keep the generated name. The second file takes
        ' File2.sc because File1.sc already exists.
        Label(Nothing)
        Pick()
        Handler(Ide(), "NewFileMenu1_Click")
        Label("")
        Assert.True(File.Exists(Path.Combine(dir, "File1.sc")))
        Assert.True(File.Exists(Path.Combine(dir, "File2.sc")))
        Assert.Contains("file:['Site\File2.sc']", Sln(dir))
        ' Unlike app.js in the first test, files kept under their generated names are not added to
        ' the tabs.
        Assert.Equal({"index.html"}, Tabs())
        Pick("style")
        Handler(Ide(), "NewFolderCtxExplorer_Click")
        Label(Nothing)
        Pick("style")
        Handler(Ide(), "NewFolderCtxExplorer_Click")
        Label(Nothing)
        ' The first folder keeps New Folder1, so the second takes the next free number.
        Assert.True(Directory.Exists(Path.Combine(dir, "style", "New Folder2")))
        Assert.Contains("folder:['Site\style\New Folder2']", Sln(dir))
        CloseIde()
    End Sub

    <Fact>
    Public Sub ResourceGoesBesideASelectedFileAndAddFileNameAddsItUnderAnotherName()
        Dim dir As String = NewIdeProject()
        ' The source lies in the project folder's parent, outside the project. Its content is
        ' plain text, because only the copying is checked.
        Dim src As String = Path.Combine(Path.GetDirectoryName(dir), "pic.png")
        File.WriteAllText(src, "png")
        Dim node As TreeNode = Pick("index.html")
        ' The private method is called by reflection. With a file selected, the copy goes into
        ' that file's folder (the root here), and its node is added beside that file.
        Ide().GetType().GetMethod("addResourceToProject", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Ide(), {src})
        Assert.True(File.Exists(Path.Combine(dir, "pic.png")))
        Assert.Contains("file:['Site\pic.png']", Sln(dir))
        Assert.Contains("pic.png", node.Parent.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))

        ' The dialog's fields give the source, the extension, the root name, the target folder and
        ' the parent node. The spaces around the typed name are trimmed and the extension is
        ' added, giving pic2.png.
        Dim dialog As New AddFileName With {.sourcePath = src, .extension = ".png", .rootDir = "Site", .fileDir = dir, .selectedNode = node.Parent}
        dialog.TextBox1.Text = " pic2 "
        Handler(dialog, "BtnOk_Click")
        Assert.Equal("png", File.ReadAllText(Path.Combine(dir, "pic2.png")))
        Assert.Contains("file:['Site\pic2.png']", Sln(dir))
        ' The new node is found by its key, which is the root name and the path joined with
        ' backslashes, ending in a backslash.
        Assert.Equal("pic2.png", node.Parent.Nodes("Site\pic2.png\").Text)

        ' With nothing selected (as right after the project opens), the file goes into the root.
        Ide().ExplorerTreeView.SelectedNode = Nothing
        Dim icon As String = Path.Combine(Path.GetDirectoryName(dir), "icon.png")
        File.WriteAllText(icon, "png")
        ' With no node selected, the resource is copied into the project folder and listed at the
        ' root of the solution.
        Ide().GetType().GetMethod("addResourceToProject", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Ide(), {icon})
        Assert.True(File.Exists(Path.Combine(dir, "icon.png")))
        Assert.Contains("file:['Site\icon.png']", Sln(dir))
        CloseIde()
    End Sub
End Class
