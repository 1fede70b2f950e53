Imports Microsoft.Win32
Imports StarlyCode_tools
Imports Xunit

Public Class ToolsTests
    <Fact>
    Public Sub SetAssociationReadsBackUnderCurrentUserClasses()
        ' Expects three values under HKEY_CURRENT_USER Software\Classes: the extension key names
        ' the ProgID, the ProgID key holds the description, and shell\open\command holds the
        ' quoted program followed by "%1".
        FileAssociations.SetAssociation(".sctest", "StarlyCodeTest", "StarlyCode Test", "/opt/starly/TellaZo.exe")
        Try
            Using ext = Registry.CurrentUser.OpenSubKey("Software\Classes\.sctest")
                Assert.Equal("StarlyCodeTest", ext.GetValue(""))
            End Using
            Using prog = Registry.CurrentUser.OpenSubKey("Software\Classes\StarlyCodeTest")
                Assert.Equal("StarlyCode Test", prog.GetValue(""))
                Assert.Equal("""/opt/starly/TellaZo.exe"" ""%1""", prog.OpenSubKey("shell\open\command").GetValue(""))
            End Using
        Finally
            ' Runs even when an assertion fails, so a later run starts without these keys.
            Registry.CurrentUser.DeleteSubKeyTree("Software\Classes\.sctest")
            Registry.CurrentUser.DeleteSubKeyTree("Software\Classes\StarlyCodeTest")
        End Try
    End Sub

    <Fact>
    Public Sub TreeViewPicksIconsAsCallersPairThem()
        ' Every icon is a separate bitmap, so Assert.Same can tell them apart by reference.
        Dim tree As New AdvancedTreeView With {
            .FolderIcon = New Bitmap(16, 16), .FolderOpenedIcon = New Bitmap(16, 16), .FileIcon = New Bitmap(16, 16),
            .IconHTML = New Bitmap(16, 16), .IconCSS = New Bitmap(16, 16), .IconGit = New Bitmap(16, 16), .IconImages = New Bitmap(16, 16)}
        Dim folder = tree.Nodes.Add("style\", "style")
        Dim css = folder.Nodes.Add("style\main.css\", "main.css")
        Assert.Same(tree.FolderIcon, tree.NodeIcon(folder))
        ' The folder icon must change once the node is expanded. The nodes made with New TreeNode
        ' belong to no tree and must get their icon from the name, with FileIcon for a .md file.
        folder.Expand()
        Assert.Same(tree.FolderOpenedIcon, tree.NodeIcon(folder))
        Assert.Same(tree.IconCSS, tree.NodeIcon(css))
        Assert.Same(tree.IconHTML, tree.NodeIcon(New TreeNode("index.html")))
        Assert.Same(tree.IconGit, tree.NodeIcon(New TreeNode(".gitignore")))
        Assert.Same(tree.IconImages, tree.NodeIcon(New TreeNode("logo.png")))
        Assert.Same(tree.FileIcon, tree.NodeIcon(New TreeNode("notes.md")))
    End Sub
End Class
