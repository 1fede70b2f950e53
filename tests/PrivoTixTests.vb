Imports System.IO
Imports PrivoTix
Imports PrivoTix.Manager.Project
Imports PrivoTix.Widgets
Imports StarlyCode_tools
Imports StarlyIDEtoolsNS
Imports Xunit

''' <summary>
''' PrivoTix through Manager as the program calls it, in a temporary folder: the solution file
''' made from the shipped template, the explorer edits, the name rules, activities, the code
''' validators and the web-server check.
''' </summary>
Public Class PrivoTixTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so every test gets its
    ''' own folder under the temp path, and Dispose removes it with all its contents.
    ''' </summary>
    Private ReadOnly temp As String = Path.Combine(Path.GetTempPath(), "privotix_" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Receives the explorer nodes that CreateSolution and SearchSolution build.
    ''' </summary>
    Private ReadOnly tree As New AdvancedTreeView()

    ''' <summary>
    ''' The running version as SearchSolution reads it: the entry assembly's Major.Minor.Build, or
    ''' ".." (read as 0) in a test domain without entry assembly, as the runner's under Mono.
    ''' </summary>
    Private Shared ReadOnly runner As Version = Reflection.Assembly.GetEntryAssembly()?.GetName().Version
    Private Shared ReadOnly current As String = runner?.Major & "." & runner?.Minor & "." & runner?.Build

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Guarded because some tests never create the folder. The True argument deletes
        ' recursively.
        If Directory.Exists(temp) Then Directory.Delete(temp, True)
    End Sub

    ''' <summary>Creates project Demo from Resx/Solutions.scres as NewProject does.</summary>
    Private Function CreateDemo() As String
        ' CodeBase is a URI, so it goes through Uri.LocalPath to get the folder that holds Resx
        ' beside the test assembly.
        Dim template As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(New Uri(GetType(PrivoTixTests).Assembly.CodeBase).LocalPath), "Resx", "Solutions.scres"))
        Dim fullPath As String = Path.Combine(temp, "Demo")
        Dim sPath As String = Path.Combine(fullPath, "Demo.scsln")
        ' Builds folder Demo with Demo.scsln and index.html as the start page, and fills the tree.
        ' SetPath then makes it the current project for the Services calls the tests make next.
        Services.CreateSolution("Demo", fullPath, template, current, ProjectPaths.Paths.defaultSSLVersion, "Demo", sPath, "index.html", tree)
        ProjectPaths.Paths.SetPath(fullPath, True)
        Return sPath
    End Function

    <Fact>
    Public Sub CreatedSolutionLoadsIntoTreeAndNameLists()
        Dim sPath As String = CreateDemo()
        Assert.True(Directory.Exists(Path.Combine(temp, "Demo", "style")))
        Assert.Equal(sPath, ProjectPaths.Paths.SolutionPath)
        Assert.Equal("Demo", ProjectPaths.Paths.SolutionName)
        Assert.Equal(current, ProjectPaths.Paths.SCSVersion)
        ' Entries are stored relative to the temp root, beginning with the project folder's name.
        Assert.Contains("file:['Demo\index.html']", File.ReadAllText(sPath))
        Assert.Equal({"Demo"}, tree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Assert.Equal({"style", "index.html"}, tree.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        ' The IntelliSense lists hold bare names without their paths.
        Assert.Equal({"style"}, IntelliSense.directories)
        Assert.Equal({"index.html"}, IntelliSense.documents)

        ' A failed open puts the paths back, the solution's path too.
        ProjectPaths.BackupPaths.SetBackupPaths()
        ' Pointing the paths at the temp root with False stands in the test for a failed open.
        ' SetPathsBack must then restore the saved solution path.
        ProjectPaths.Paths.SetPath(temp, False)
        ProjectPaths.BackupPaths.SetPathsBack()
        Assert.Equal(sPath, ProjectPaths.Paths.SolutionPath)

        ' An entry under another root starts a tree of its own.
        File.WriteAllText(sPath, File.ReadAllText(sPath).Replace("#end project-folders", "folder:['Other\img']" & Environment.NewLine & "#end project-folders"))
        Services.SearchSolution(sPath, tree)
        Assert.Equal({"Demo", "Other"}, tree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
    End Sub

    <Fact>
    Public Sub ExplorerEditsKeepSolutionFileRight()
        Dim sPath As String = CreateDemo()
        ' Paths given to Services begin with the project folder's name, as the solution file
        ' stores them.
        Services.AddNewFolderToSolution("Demo", "css")
        Services.AddNewFolderToSolution("Demo\css", "img")
        Services.AddNewFileToSolution("Demo\css", "main.css")
        Services.AddOpenedTabReferenceToSolution("Demo\css\main.css")
        Assert.True(Services.IsFolderInTheSolution("Demo\css\img"))
        Assert.Contains("main.css", IntelliSense.documents)
        ' Siblings whose paths begin like the edited ones stay as they are.
        For Each sibling In {"css2", "assets2"}
            ' css2 and assets2 begin with the same text as css and assets. Their folder, file and
            ' tab lines must survive both the rename and the delete below.
            Services.AddNewFolderToSolution("Demo", sibling)
            Services.AddNewFileToSolution("Demo\" & sibling, "a.css")
            Services.AddOpenedTabReferenceToSolution("Demo\" & sibling & "\a.css")
        Next
        ' main.css.map begins with "main.css", so renaming main.css must leave this entry
        ' unchanged.
        Services.AddNewFileToSolution("Demo\css", "main.css.map")
        Dim siblings As String = "file:['Demo\css2\a.css']" & Environment.NewLine & "file:['Demo\assets2\a.css']"

        ' Every folder, file and tab line under the folder must move to the new path before the
        ' file rename addresses it by that path.
        Services.RenameFolderInSolution("Demo\css", "Demo\assets")
        Services.RenameFileInSolution("Demo\assets\main.css", "Demo\assets\site.css")
        Dim content As String = File.ReadAllText(sPath)
        Assert.DoesNotContain("Demo\css\", content)
        Assert.Contains("folder:['Demo\assets\img']", content)
        Assert.Contains("file:['Demo\assets\site.css']", content)
        Assert.Contains("tab:['Demo\assets\site.css']", content)
        Assert.Contains("file:['Demo\assets\main.css.map']", content)
        Assert.Contains(siblings, content)
        Assert.Contains("tab:['Demo\css2\a.css']", content)
        ' Each name appears once, so the two a.css files give a single entry, and the renamed
        ' folder comes last.
        Assert.Equal({"style", "img", "css2", "assets2", "assets"}, IntelliSense.directories)
        Assert.Equal({"index.html", "a.css", "site.css"}, IntelliSense.documents)

        Services.DeleteFileFromSolution("Demo\index.html")
        ' Deleting the folder also removes the tab lines below it. The opened-tabs section must
        ' then hold only the two sibling tabs, in their original order.
        Services.DeleteFolderFromSolution("Demo\assets")
        content = File.ReadAllText(sPath)
        Assert.DoesNotContain("index.html", content)
        Assert.DoesNotContain("assets\", content)
        Assert.Contains(siblings, content)
        Assert.Equal({"style", "css2", "assets2"}, IntelliSense.directories)
        Assert.Equal({"a.css"}, IntelliSense.documents)
        Assert.Contains("#opened-tabs" & Environment.NewLine & "tab:['Demo\css2\a.css']" & Environment.NewLine & "tab:['Demo\assets2\a.css']" & Environment.NewLine & "#end opened-tabs", content)

        ' Reloading from the edited file must give the same children that the name lists hold.
        Services.SearchSolution(sPath, tree)
        Assert.Equal({"style", "css2", "assets2"}, tree.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
    End Sub

    <Fact>
    Public Sub AlteredOrNewerSolutionIsRefusedAndOlderIsUpgraded()
        Dim sPath As String = CreateDemo()
        Dim good As String = File.ReadAllText(sPath)

        ' Dropping a section marker must make SearchSolution throw with the resource's
        ' altered-solution message.
        File.WriteAllText(sPath, good.Replace("#project-options", ""))
        Assert.Equal(PrivoTix.My.Resources.AppResources.error_solution_alterated, Assert.Throws(Of Exception)(Sub() Services.SearchSolution(sPath, tree)).Message)

        ' Versions are compared part by part: a later minor with fewer digits is newer.
        For Each newer In {"999.0.0", runner.Major & "." & (runner.Minor + 1)}
            ' The version is replaced only where it stands in quotes. With running version 2.5.7,
            ' the second newer value is "2.6", which has no build part and must still be refused,
            ' and the error message must name it.
            File.WriteAllText(sPath, good.Replace("""" & current & """", """" & newer & """"))
            Assert.Contains(newer, Assert.Throws(Of Exception)(Sub() Services.SearchSolution(sPath, tree)).Message)
        Next

        ' -1 is below any running version, and so is an earlier major with more digits.
        For Each older In {"-1", (runner.Major - 1) & ".99.99"}
            ' Also lowers the quoted "1.1" to "0.9". With running version 2.5.7 the second older
            ' value is "1.99.99". Loading must rewrite the file to equal the original exactly.
            File.WriteAllText(sPath, good.Replace("""" & current & """", """" & older & """").Replace("""1.1""", """0.9"""))
            Services.SearchSolution(sPath, tree)
            Assert.Equal(good, File.ReadAllText(sPath))
            Assert.Equal(current, ProjectPaths.Paths.SCSVersion)
        Next
    End Sub

    <Fact>
    Public Sub NameRules()
        ' Rejected: reserved device names in either case, 51 characters, "jquery.min.js", the
        ' characters # % & ? :, dots only, and a blank. Fifty characters is the longest accepted,
        ' and the four-argument overload with these arguments lets 51 through.
        For Each name In {"con", "LPT1", New String("a"c, 51), "jquery.min.js", "a#b", "a%b", "a&b", "a?b", "a:b", "...", " "}
            Assert.False(Validator.IsValidName(name), name)
        Next
        For Each name In {"index.html", "style", "my [old] site", ".htaccess", New String("a"c, 50)}
            Assert.True(Validator.IsValidName(name), name)
        Next
        Assert.True(Validator.IsValidName(New String("a"c, 51), False, False, Nothing))
    End Sub

    <Fact>
    Public Sub ActivitiesAreFoundAndTrimmed()
        Dim cases = {(Language.HTML, "<p>" & vbLf & "<!--todo:  fix   header-->"),
                     (Language.CSS, "p {}" & vbLf & "/*TODO:  fix   header*/"),
                     (Language.JS, "var a;" & vbLf & "//todo:  fix   header"),
                     (Language.PHP, "<?php" & vbLf & "#todo:  fix   header"),
                     (Language.VBS, "Dim a" & vbLf & "'todo:  fix   header")}
        For Each c In cases
            Services.SetActivitiesList(c.Item2, c.Item1)
            Assert.Equal(1, Services.ActivitiesList.Count)
            Assert.Equal("todo: fix header", Services.SetActivityItem(Services.ActivitiesList(0).Value, c.Item1).ToLower())
        Next
    End Sub

    <Fact>
    Public Sub ValidatorsReportKnownErrors()
        ' Single() requires exactly one error per text, and lines count from 1. In "var b = ;" the
        ' semicolon is the ninth character, so LinePosition 9 also counts from 1.
        Dim html = HTMLValidator.ValidateHtml("<p>a</p>" & vbLf & "</span>").Single()
        Assert.Equal(("TagNotOpened", 2), (html.ErrorCode, html.Line))
        Dim css = CSSValidator.ValidateCSS("p {" & vbLf & "color red;}").Single()
        Assert.Equal(("CSS1035", 2), (css.ErrorCode, css.Line))
        Dim js = JavaScriptValidator.ValidateJS("var a = 1;" & vbLf & "var b = ;").Single()
        Assert.Equal(("JS1195", 2, 9), (js.ErrorCode, js.Line, js.LinePosition))
    End Sub

    <Fact>
    Public Sub WebServerCheckRefusesMissingFolderOrBadPort()
        Directory.CreateDirectory(temp)
        ' The folder exists for the last two calls, so each check differs by one input only: a
        ' missing folder, a port that is not a number, and 70000, above the highest TCP port,
        ' 65535.
        Assert.False(ManageWebServer.IsWebServerOk(Path.Combine(temp, "missing"), "8080", "http://127.0.0.1:8080/"))
        Assert.False(ManageWebServer.IsWebServerOk(temp, "port", "http://127.0.0.1:8080/"))
        Assert.False(ManageWebServer.IsWebServerOk(temp, "70000", "http://127.0.0.1:8080/"))
    End Sub
End Class
