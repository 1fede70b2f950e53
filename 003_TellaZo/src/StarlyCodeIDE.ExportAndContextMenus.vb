' The form's export process, log view, activity-tag insertion and explorer and editor context
' menus all live here. The export is a step sequence driven by TimerExportProject. Each tick
' advances the progress bar, and certain bar values run a step: check the solution, create the
' target folder, create the solution's folders, copy its files, then finish. Folder and file
' entries are read from the solution text by regex. IsPathInsideFolder drops any entry that
' resolves outside the export or project folder. Explorer actions call VerifyProject and check
' isProjectOk before they change the disk, the solution or the tree, and any failure is shown in a
' message box.
Imports System.ComponentModel
Imports System.IO
Imports System.Text.RegularExpressions
Imports PrivoTix
Imports PrivoTix.Manager
Imports TellaZo.My.Resources

Partial Public Class StarlyCodeIDE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets the Handles clause on TimerExportProject_Tick attach to this timer.
    ''' </summary>
    Private WithEvents TimerExportProject As System.Windows.Forms.Timer

#Region "Variables"

#End Region

#Region "Logcat"

#Region "Export timer"

    ''' <summary>
    ''' Each tick adds one to the bar, and the new value picks the step: 1 shows the bar, 5 checks
    ''' integrity, 15 creates the target folder, 20 creates folders, 30 copies files, and 100
    ''' finishes. Every other value only advances the bar. A failing step leaves the timer disabled,
    ''' so no later step runs.
    ''' </summary>
    Private Sub TimerExportProject_Tick(sender As Object, e As EventArgs) Handles TimerExportProject.Tick
        ProgressBarBtStrip1.Increment(1)

        If ProgressBarBtStrip1.Value = 1 Then
            ProgressBarBtStrip1.Visible = True
        ElseIf ProgressBarBtStrip1.Value = 5 Then
            ' The integrity check runs before anything is written, so a corrupted solution aborts
            ' with nothing left in the export location.
            If Manager.Project.Services.checkSolutionIntegrity(Manager.Project.ProjectPaths.Paths.SolutionPath) = False Then
                ExportProjectSetEnabled(False)
                Log(GetBasicLogText() & " " & AppResources.error_export_solution_corrupted &
                    Environment.NewLine & Environment.NewLine & AppResources.error_export_comp_failed &
                    Environment.NewLine & Environment.NewLine, errorStyle)
                ResetProgressBarBtStrip1()
                Exit Sub
            End If
        ElseIf ProgressBarBtStrip1.Value = 15 Then
            ' For example, PathToExport "D:\Out" and FileName "Site" give "D:\Out\Site". The same
            ' value is rebuilt at completion to open the result.
            Dim exportPath As String = Path.Combine(PathToExport, Manager.Project.ProjectPaths.Paths.FileName)

            ' Exporting onto the project's own location is refused. Otherwise the later copy step
            ' would write files onto their own sources.
            If exportPath = Manager.Project.ProjectPaths.Paths.FullPath Then
                ExportProjectSetEnabled(False)
                Log(GetBasicLogText() & " " & AppResources.error_export_same_directory &
                    Environment.NewLine & Environment.NewLine & AppResources.error_export_comp_failed &
                    Environment.NewLine & Environment.NewLine, errorStyle)
                ResetProgressBarBtStrip1()
                Exit Sub
            Else
                ' Disabling the timer for the disk work and enabling it again afterwards restarts
                ' the interval, so the next tick comes a full interval after the step. On the
                ' error path it stays disabled.
                TimerExportProject.Enabled = False

                Log(GetBasicLogText() & " " & AppResources.info_export_creating_folder &
                    Environment.NewLine & Environment.NewLine, infoStyle)

                Try
                    ' CreateDirectory also creates any missing parent folders.
                    If Not Directory.Exists(exportPath) Then My.Computer.FileSystem.CreateDirectory(exportPath)
                Catch ex As Exception
                    ' A folder that cannot be made stops the export as the later steps' failures do.
                    ExportProjectSetEnabled(False)
                    Log(GetBasicLogText() & " " & AppResources.error_code & " " & ex.Message &
                        Environment.NewLine & Environment.NewLine & AppResources.error_export_comp_failed &
                        Environment.NewLine & Environment.NewLine, errorStyle)
                    ResetProgressBarBtStrip1()
                    Exit Sub
                End Try

                TimerExportProject.Enabled = True
            End If
        ElseIf ProgressBarBtStrip1.Value = 20 Then
            TimerExportProject.Enabled = False

            Log(GetBasicLogText() & " " & AppResources.info_export_copying_files &
                Environment.NewLine & Environment.NewLine, infoStyle)

            Try

                Dim fileContent As String = My.Computer.FileSystem.ReadAllText(Manager.Project.ProjectPaths.Paths.SolutionPath)
                ' The regex matches "folder:['", then one or more characters lazily up to the
                ' first "']". For example, folder:['css\img'] gives css\img after the markers are
                ' stripped.
                Dim folderRegex As New Regex("(folder:)\['{1}.+?'\]")

                For Each folderMatch As Match In folderRegex.Matches(fileContent)
                    Dim folderPathInTheSolution As String = folderMatch.Value.Replace("folder:['", String.Empty).Replace("']", String.Empty)

                    Try

                        ' Folder entries are combined with PathToExport itself, not with
                        ' exportPath.
                        Dim folderFullPath As String = Path.Combine(PathToExport, folderPathInTheSolution)

                        ' Entries that resolve outside PathToExport are skipped silently. For
                        ' example, "..\x" climbs above it, and a rooted entry replaces the base in
                        ' Path.Combine.
                        If Not IsPathInsideFolder(PathToExport, folderFullPath) Then Continue For

                        If Not Directory.Exists(folderFullPath) Then My.Computer.FileSystem.CreateDirectory(folderFullPath)

                    Catch ex As Exception
                        ' Only the message is carried to the outer Catch. That Catch logs it and
                        ' aborts the whole export, even if other folders remain.
                        Throw New Exception(ex.Message)
                    End Try
                Next

                ' The timer resumes only after every folder entry has been handled.
                TimerExportProject.Enabled = True

            Catch ex As Exception
                ExportProjectSetEnabled(False)

                Log(GetBasicLogText() & " " & AppResources.error_code & " " & ex.Message &
                    Environment.NewLine & Environment.NewLine & AppResources.error_export_comp_failed &
                    Environment.NewLine & Environment.NewLine, errorStyle)

                ResetProgressBarBtStrip1()
            End Try
        ElseIf ProgressBarBtStrip1.Value = 30 Then
            TimerExportProject.Enabled = False

            Try
                Dim fileContent As String = My.Computer.FileSystem.ReadAllText(Manager.Project.ProjectPaths.Paths.SolutionPath)
                ' This is the same lazy pattern as the folder step, applied to file:['...']
                ' entries.
                Dim fileRegex As New Regex("(file:)\['{1}.+?'\]")

                For Each fileMatch As Match In fileRegex.Matches(fileContent)
                    Dim relativeFilePath As String = fileMatch.Value.Replace("file:['", String.Empty).Replace("']", String.Empty)

                    Try

                        ' One relative path gives both ends: the source is under the project
                        ' directory and the destination is under PathToExport. Both must stay
                        ' inside their base, or the entry is skipped.
                        Dim sourceFilePath As String = Path.Combine(Manager.Project.ProjectPaths.Paths.Directory, relativeFilePath)
                        Dim sourceFileName As String = Path.GetFileName(sourceFilePath)
                        Dim destinationFile As String = Path.Combine(PathToExport, relativeFilePath)

                        If Not IsPathInsideFolder(PathToExport, destinationFile) OrElse
                           Not IsPathInsideFolder(Manager.Project.ProjectPaths.Paths.Directory, sourceFilePath) Then Continue For

                        ' A missing source only logs a warning, and the export goes on. File.Copy
                        ' overwrites an existing destination but does not create folders, so the
                        ' destination folder must already exist from the folder step, or the copy
                        ' throws and the export aborts.
                        If File.Exists(sourceFilePath) Then
                            ' %filename% and %path% in the resource text are replaced with the
                            ' file name and the destination path.
                            Dim strInfo As String = AppResources.info_export_copying_file.Replace("%filename%", sourceFileName).Replace("%path%", destinationFile)
                            Log(GetBasicLogText() & " " & strInfo & Environment.NewLine & Environment.NewLine, infoStyle)

                            File.Copy(sourceFilePath, destinationFile, True)
                        Else
                            Dim strWarning As String = AppResources.warning_export_file_not_found.Replace("%filename%", sourceFileName).Replace("%path%", sourceFilePath)
                            Log(GetBasicLogText() & " " & strWarning & Environment.NewLine & Environment.NewLine, warningStyle)
                        End If
                    Catch ex As Exception
                        Throw New Exception(ex.Message)
                    End Try
                Next

                TimerExportProject.Enabled = True

            Catch ex As Exception
                ExportProjectSetEnabled(False)

                Log(GetBasicLogText() & " " & AppResources.error_code & " " & ex.Message &
                    Environment.NewLine & Environment.NewLine & AppResources.error_export_comp_failed &
                    Environment.NewLine & Environment.NewLine, errorStyle)

                ResetProgressBarBtStrip1()
            End Try
        ElseIf ProgressBarBtStrip1.Value = 100 Then
            ' Completion resets the bar, logs success, shows a one-second notification and updates
            ' the status text.
            ExportProjectSetEnabled(False)

            ResetProgressBarBtStrip1()

            Log(GetBasicLogText() & " " & AppResources.info_export_comp_completed &
                   Environment.NewLine & Environment.NewLine, successStyle)

            CreateNotify(1000, AppResources.app_name, AppResources.info_export_comp_completed, ToolTipIcon.None)

            ' This status text is a fixed string, not taken from AppResources.
            StatusBtStrip1.Text = "Progetto esportato"

            Dim exportPath As String = Path.Combine(PathToExport, Manager.Project.ProjectPaths.Paths.FileName)
            Dim startInfo As New Diagnostics.ProcessStartInfo
            startInfo.FileName = exportPath
            startInfo.UseShellExecute = True
            ' With UseShellExecute set, the exported path is handed to the shell's default handler
            ' for that path.
            ShellStart.Start(startInfo)
        End If
    End Sub

    ''' <summary>
    ''' Both paths are made absolute with Path.GetFullPath, which resolves relative parts against
    ''' the current directory and treats an empty argument as ".". The base gets a trailing
    ''' separator so that "C:\Out" does not accept "C:\Outer\x". For example, "C:\Out\a\..\b"
    ''' becomes "C:\Out\b" and passes. The second clause accepts the base folder itself, since
    ''' "C:\Out" plus a separator equals "C:\Out\". The comparison ignores case.
    ''' </summary>
    Private Shared Function IsPathInsideFolder(baseFolder As String, candidatePath As String) As Boolean
        Dim basePath As String = Path.GetFullPath(If(String.IsNullOrEmpty(baseFolder), ".", baseFolder))
        Dim fullPath As String = Path.GetFullPath(If(String.IsNullOrEmpty(candidatePath), ".", candidatePath))

        If Not basePath.EndsWith(Path.DirectorySeparatorChar) AndAlso Not basePath.EndsWith(Path.AltDirectorySeparatorChar) Then
            basePath &= Path.DirectorySeparatorChar
        End If

        Return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) OrElse
               String.Equals(fullPath & Path.DirectorySeparatorChar, basePath, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' The text is appended at the end of the log view in the given style. The view and its
    ''' selection are both held in update mode, so the move, the insert and the restore happen in
    ''' one redraw. The selection is cloned first so it can be put back.
    ''' </summary>
    Private Sub Log(textLog As String, styleLog As StarlyIDEtoolsNS.Style)
        Logcat.BeginUpdate()
        Logcat.Selection.BeginUpdate()
        Dim userSelection As StarlyIDEtoolsNS.Range = Logcat.Selection.Clone()
        Dim linesBefore As Integer = Logcat.LinesCount

        ' The insertion point is the end of the last line, or (0, 0) when the log has no lines.
        Logcat.Selection.Start = If(Logcat.LinesCount > 0, New StarlyIDEtoolsNS.Place(Logcat(Logcat.LinesCount - 1).Count, Logcat.LinesCount - 1), New StarlyIDEtoolsNS.Place(0, 0))
        Logcat.InsertText(textLog, styleLog)

        ' The user's selection is kept if they selected text or moved the caret above the last two
        ' lines before this text. Otherwise the log follows the newly appended text.
        If Not userSelection.IsEmpty OrElse userSelection.Start.iLine < linesBefore - 2 Then
            Logcat.Selection.Start = userSelection.Start
            Logcat.Selection.End = userSelection.End
        Else
            Logcat.DoCaretVisible()
        End If

        ' The updates are ended in the reverse order they were begun.
        Logcat.Selection.EndUpdate()
        Logcat.EndUpdate()
    End Sub

#End Region

#Region "Buttons"

    Private Sub BtnClearLogcat_Click(sender As Object, e As EventArgs) Handles BtnClearLogcat.Click
        ' Setting Text to empty removes every logged line along with its styles.
        Logcat.Text = String.Empty
    End Sub

    Private Sub BtnScrollLogcat_Click(sender As Object, e As EventArgs) Handles BtnScrollLogcat.Click
        Logcat.GoEnd()
    End Sub

#End Region

#End Region

#Region "Project Activity List"

    ''' <summary>
    ''' Each activity menu item passes its own tag word to AddNewActivity.
    ''' </summary>
    Private Sub ActivityAddCtxEdit_Click(sender As Object, e As EventArgs) Handles ActivityAddCtxEdit.Click
        AddNewActivity("add")
    End Sub

    Private Sub ActivityChangeCtxEdit_Click(sender As Object, e As EventArgs) Handles ActivityChangeCtxEdit.Click
        AddNewActivity("change")
    End Sub

    Private Sub ActivityDeleteCtxEdit_Click(sender As Object, e As EventArgs) Handles ActivityDeleteCtxEdit.Click
        AddNewActivity("delete")
    End Sub

    Private Sub ActivityHackCtxEdit_Click(sender As Object, e As EventArgs) Handles ActivityHackCtxEdit.Click
        AddNewActivity("hack")
    End Sub

    Private Sub ActivityImproveCtxEdit_Click(sender As Object, e As EventArgs) Handles ActivityImproveCtxEdit.Click
        AddNewActivity("improve")
    End Sub

    Private Sub ActivityUndoneCtxEdit_Click(sender As Object, e As EventArgs) Handles ActivityUndoneCtxEdit.Click
        AddNewActivity("undone")
    End Sub

    Private Sub ActivityTodoCtxEdit_Click(sender As Object, e As EventArgs) Handles ActivityTodoCtxEdit.Click
        AddNewActivity("todo")
    End Sub

    Private Sub AddNewActivity(ByVal flag As String)
        With CurrentTB
            Select Case .Language
                Case StarlyIDEtoolsNS.Language.HTML, StarlyIDEtoolsNS.Language.PHTML
                    .SelectedText &= "<!--" & flag & ": some text -->"
                Case StarlyIDEtoolsNS.Language.CSS
                    .SelectedText &= "/*" & flag & ": some text*/"
                Case StarlyIDEtoolsNS.Language.JS, StarlyIDEtoolsNS.Language.CSHARP, StarlyIDEtoolsNS.Language.JSON
                    .SelectedText &= "//" & flag & ": some text"
                Case StarlyIDEtoolsNS.Language.PYTHON, StarlyIDEtoolsNS.Language.PHP
                    .SelectedText &= "#" & flag & ": some text"
                Case StarlyIDEtoolsNS.Language.VB
                    .SelectedText &= "'" & flag & ": some text"
            End Select
        End With
    End Sub

#End Region

#Region "Page Explorer Context"

    ''' <summary>
    ''' Only Expand All or Collapse All is shown, depending on whether the first root node is
    ''' expanded. If no node is selected, the Nothing reference throws inside the Try, and the catch
    ''' disables both item groups.
    ''' </summary>
    Private Sub ContextExplorer_Opening(sender As Object, e As CancelEventArgs) Handles ContextExplorer.Opening
        If ExplorerTreeView.Nodes(0).IsExpanded Then
            ExpandAllCtxExplorer.Visible = False
            CollapseAllCtxExplorer.Visible = True
        Else
            ExpandAllCtxExplorer.Visible = True
            CollapseAllCtxExplorer.Visible = False
        End If

        Try
            Dim node As TreeNode = ExplorerTreeView.SelectedNode

            If node.Text IsNot Nothing Then
                ContextExplorerItemsToShow(True)
            Else
                ContextExplorerItemsToShow(False)
            End If

            ' A node without a parent is a root, so Rename and Delete are disabled for it.
            If node.Parent IsNot Nothing Then
                ContextExplorerRenameDeleteToShow(True)
            Else
                ContextExplorerRenameDeleteToShow(False)
            End If
        Catch
            ContextExplorerItemsToShow(False)
            ContextExplorerRenameDeleteToShow(False)
        End Try
    End Sub

    Private Sub ContextExplorerItemsToShow(ByVal show As Boolean)
        OpenCtxExplorer.Enabled = show
        OpenInExplorerCtxExplorer.Enabled = show

        ' While isDoingImportantStuff is set, the items that change the project keep their current
        ' Enabled state. The open and copy items still follow the selection.
        If Not isDoingImportantStuff Then
            AddResCtxExplorer.Enabled = show
            NewFolderCtxExplorer.Enabled = show
            NewFileCtxExplorer.Enabled = show
            NewSVGCtxExplorer.Enabled = show
        End If

        CopyPathCtxExplorer.Enabled = show
        CopyWebPathCtxExplorer.Enabled = show
    End Sub

    Private Sub ContextExplorerRenameDeleteToShow(ByVal show As Boolean)
        ' The same guard as in ContextExplorerItemsToShow keeps Rename and Delete unchanged during
        ' that work.
        If Not isDoingImportantStuff Then
            RenameCtxExplorer.Enabled = show
            DeleteCtxExplorer.Enabled = show
        End If
    End Sub


    ''' <summary>
    ''' Root nodes and child nodes whose parent is exactly TreeNode both create a folder after
    ''' VerifyProject. Child nodes with any other parent type do nothing and show no message.
    ''' </summary>
    Private Sub NewFolderCtxExplorer_Click(sender As Object, e As EventArgs) Handles NewFolderCtxExplorer.Click
        Try
            If ExplorerTreeView.SelectedNode.Parent IsNot Nothing Then
                If ExplorerTreeView.SelectedNode.Parent.GetType() Is GetType(TreeNode) Then
                    Project.ProjectPaths.VerifyProject()

                    If Project.ProjectPaths.isProjectOk Then
                        AddNewFolder()
                    Else
                        Throw New Exception(AppResources.error_project_info)
                    End If
                End If
            Else
                Project.ProjectPaths.VerifyProject()

                If Project.ProjectPaths.isProjectOk Then
                    AddNewFolder()
                Else
                    Throw New Exception(AppResources.error_project_info)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, AppResources.app_name)
        End Try
    End Sub

    ''' <summary>
    ''' The node's FullPath is read as a path relative to the project directory. A path with an
    ''' extension is taken to be a file, so the new folder goes into its folder and under its parent
    ''' node.
    ''' </summary>
    Private Sub AddNewFolder()
        Dim folderName As String = "New Folder"
        Dim parentPath As String = ExplorerTreeView.SelectedNode.FullPath

        Dim parentNode As TreeNode

        If Path.HasExtension(parentPath) Then
            parentPath = Path.GetDirectoryName(parentPath)
            parentNode = ExplorerTreeView.SelectedNode.Parent
        Else
            parentNode = ExplorerTreeView.SelectedNode
        End If

        ' This holds the absolute disk path of the parent folder, where the new folder's name is
        ' checked and the folder is created.
        Dim pathParentWithoutProjectDir As String = Path.Combine(Project.ProjectPaths.Paths.Directory, parentPath)

        folderName = CheckFolder(folderName, pathParentWithoutProjectDir, 1)

        Dim folderPath As String = Path.Combine(pathParentWithoutProjectDir, folderName)

        ' The tree node is added before the disk and the solution are updated, so an exception
        ' below leaves the node in the tree.
        Dim newFolderNode As TreeNode = parentNode.Nodes.Add(folderName)

        If Not Directory.Exists(folderPath) Then
            My.Computer.FileSystem.CreateDirectory(folderPath)
        End If

        ' The solution key joins the tree path and the name with a backslash, and an existing
        ' entry is not added twice.
        If Not Project.Services.IsFolderInTheSolution(parentPath & "\" & folderName) Then
            Project.Services.AddNewFolderToSolution(parentPath, folderName)
        End If

        ExplorerTreeView.SelectedNode = newFolderNode

        ' Passing True marks the edit as following a creation, and the new node's label opens for
        ' editing at once.
        SetFileRenaming(True)
    End Sub

    ''' <summary>
    ''' Numbers from startNumber upward are tried until no folder with that name exists. For
    ''' example, if "New Folder1" exists and "New Folder2" does not, "New Folder2" is returned. Only
    ''' folders on disk are checked, not files or tree nodes.
    ''' </summary>
    Private Function CheckFolder(ByVal FolderName As String, ByVal FolderDir As String, ByVal startNumber As Integer) As String
        Dim suffix As Integer = startNumber

        Dim folderNameReturn As String = FolderName & suffix.ToString

        While True
            folderNameReturn = FolderName & suffix.ToString
            If Not Directory.Exists(Path.Combine(FolderDir, folderNameReturn)) Then
                Exit While
            End If
            suffix = suffix + 1
        End While

        Return folderNameReturn
    End Function

    ''' <summary>
    ''' Only non-root nodes whose parent is exactly TreeNode can be renamed. The root is ignored
    ''' without a message.
    ''' </summary>
    Private Sub RenameCtxExplorer_Click(sender As Object, e As EventArgs) Handles RenameCtxExplorer.Click
        Try
            If ExplorerTreeView.SelectedNode.Parent IsNot Nothing Then
                If ExplorerTreeView.SelectedNode.Parent.GetType() Is GetType(TreeNode) Then
                    Project.ProjectPaths.VerifyProject()

                    If Project.ProjectPaths.isProjectOk Then
                        SetFileRenaming(False)
                    Else
                        Throw New Exception(AppResources.error_project_info)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, AppResources.app_name)
        End Try
    End Sub

    ''' <summary>
    ''' isJustCreated and OldLabel are set before BeginEdit, so they hold the node's pre-edit state
    ''' when the label edit begins. LabelEdit must be enabled first, or BeginEdit has no effect.
    ''' </summary>
    Private Sub SetFileRenaming(ByVal justCreated As Boolean)
        isJustCreated = justCreated
        OldLabel = ExplorerTreeView.SelectedNode.Text
        ExplorerTreeView.LabelEdit = True
        ExplorerTreeView.SelectedNode.BeginEdit()
    End Sub

    Private Sub DeleteCtxExplorer_Click(sender As Object, e As EventArgs) Handles DeleteCtxExplorer.Click
        Try
            If ExplorerTreeView.SelectedNode.Parent IsNot Nothing Then
                If ExplorerTreeView.SelectedNode.Parent.GetType() Is GetType(TreeNode) Then
                    Project.ProjectPaths.VerifyProject()

                    If Project.ProjectPaths.isProjectOk Then
                        Dim pathInTree As String = ExplorerTreeView.SelectedNode.FullPath
                        Dim fileName As String = Path.GetFileName(pathInTree)
                        Dim extFile As String = Path.GetExtension(fileName)
                        Dim fullPath As String = Path.Combine(Project.ProjectPaths.Paths.Directory, pathInTree)

                        ' A tree path with no extension, or a folder on disk whose name contains a
                        ' dot, is treated as a folder.
                        If extFile = String.Empty OrElse Directory.Exists(fullPath) Then
                            ' Nothing is changed unless the user confirms the deletion.
                            If Project.Services.AskForDeleteFolder(fileName) Then
                                If Directory.Exists(fullPath) Then
                                    ' Open tabs are found from the solution's file entries, so
                                    ' this must run before DeleteFolderFromSolution removes those
                                    ' entries.
                                    GetFileReferencesInFolderFromSolution(pathInTree)

                                    Project.Services.DeleteFolderFromSolution(pathInTree)

                                    ' The delete is recursive: every file and subfolder under the
                                    ' folder is removed from disk.
                                    Directory.Delete(fullPath, True)
                                Else
                                    ' A folder missing on disk only loses its solution entry.
                                    Project.Services.DeleteFolderFromSolution(pathInTree)
                                End If

                                ' The node is removed only after every step above succeeds. If one
                                ' throws, the node stays and a message box shows the error.
                                ExplorerTreeView.SelectedNode.Remove()
                            End If
                        ElseIf Project.Services.AskForDeleteFile(fileName) Then
                            If File.Exists(fullPath) Then
                                ' The solution entry is removed before the file is deleted from
                                ' disk. A tab is closed only for a supported extension that is
                                ' open.
                                Project.Services.DeleteFileFromSolution(pathInTree)

                                File.Delete(fullPath)

                                If Project.Services.isSupportedTab(extFile) Then
                                    If IsTabAlreadyOpened(fullPath) Then
                                        CloseTab(fullPath, pathInTree)
                                    End If
                                End If
                            Else
                                Project.Services.DeleteFileFromSolution(pathInTree)
                            End If

                            ExplorerTreeView.SelectedNode.Remove()
                        End If
                    Else
                        Throw New Exception(AppResources.error_project_info)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, AppResources.app_name)
        End Try
    End Sub

    ''' <summary>
    ''' Every file:['...'] entry in the solution that IsInFolder places under treePath is collected,
    ''' and the open tab for each one is closed. The folder's tree path is passed as CloseTab's
    ''' second argument.
    ''' </summary>
    Private Sub GetFileReferencesInFolderFromSolution(treePath As String)
        Dim referencesList As New List(Of String)

        Dim fileContent As String = File.ReadAllText(Project.ProjectPaths.Paths.SolutionPath)
        Dim fileRegex As New Regex("(file:)\['{1}.+?'\]")

        For Each fileMatch As Match In fileRegex.Matches(fileContent)
            Dim filePath As String = fileMatch.Value.Replace("file:['", String.Empty).Replace("']", String.Empty)

            If Project.Services.IsInFolder(filePath, treePath) Then
                referencesList.Add(filePath)
            End If
        Next

        For Each item As String In referencesList
            Dim fullPath As String = Path.Combine(Project.ProjectPaths.Paths.Directory, item)

            If IsTabAlreadyOpened(fullPath) Then
                CloseTab(fullPath, treePath)
            End If
        Next
    End Sub

    Private Sub CopyPathCtxExplorer_Click(sender As Object, e As EventArgs) Handles CopyPathCtxExplorer.Click
        Try
            Project.ProjectPaths.VerifyProject()

            If Project.ProjectPaths.isProjectOk Then
                Dim pathInTree As String = ExplorerTreeView.SelectedNode.FullPath
                Dim fullPath As String = Path.Combine(Project.ProjectPaths.Paths.Directory, pathInTree)

                ' The separator replacement leaves the text unchanged on Windows, where the
                ' separator is already a backslash.
                My.Computer.Clipboard.SetText(fullPath.Replace("\"c, Path.DirectorySeparatorChar))
            Else
                Throw New Exception(AppResources.error_project_info)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, AppResources.app_name)
        End Try
    End Sub

    Private Sub CopyWebPathCtxExplorer_Click(sender As Object, e As EventArgs) Handles CopyWebPathCtxExplorer.Click
        Try
            Project.ProjectPaths.VerifyProject()

            If Project.ProjectPaths.isProjectOk Then
                Dim pathInTree As String = ExplorerTreeView.SelectedNode.FullPath

                ' The tree path gets forward slashes, so "css\site.css" becomes "css/site.css". No
                ' project directory is added.
                My.Computer.Clipboard.SetText(pathInTree.Replace("\", "/"))
            Else
                Throw New Exception(AppResources.error_project_info)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, AppResources.app_name)
        End Try
    End Sub

    Private Sub ExpandAllCtxExplorer_Click(sender As Object, e As EventArgs) Handles ExpandAllCtxExplorer.Click
        ExplorerTreeView.ExpandAll()
    End Sub

    Private Sub CollapseAllCtxExplorer_Click(sender As Object, e As EventArgs) Handles CollapseAllCtxExplorer.Click
        ExplorerTreeView.CollapseAll()
    End Sub

#End Region

#Region "Page Context"

    ''' <summary>
    ''' The tab context item and the menu item share this handler.
    ''' </summary>
    Private Sub CloseAllCtxTabs_Click(sender As Object, e As EventArgs) Handles CloseAllCtxTabs.Click, CloseAllTabsMenu1.Click
        CloseAllTabs()
    End Sub

#End Region

#Region "Page Edit Context"

    ''' <summary>
    ''' For Standard the activity item is hidden. For None the whole menu is cancelled. Every other
    ''' language shows the item, though AddNewActivity inserts text only for the languages it lists.
    ''' </summary>
    Private Sub ContextEdit_Opening(sender As Object, e As CancelEventArgs) Handles ContextEdit.Opening
        With CurrentTB
            Select Case .Language
                Case StarlyIDEtoolsNS.Language.Standard
                    AddActivityCtxEdit.Visible = False
                Case StarlyIDEtoolsNS.Language.None
                    e.Cancel = True
                Case Else
                    AddActivityCtxEdit.Visible = True
            End Select
        End With
    End Sub

#End Region

End Class
