' Menu, toolbar and context-menu handlers for the IDE's main form. They create files in the
' explorer tree, open projects from a dialog or the recent list, save, export, pass edit commands
' to the current editor, toggle panels, add resources, run the current sheet through the shell or
' a local web server, and store settings toggles. Most actions that need a project first call
' ProjectPaths.VerifyProject and then read isProjectOk. Opening, exporting and running first check
' for unsaved tabs when autosave is off, and go ahead only if ContinueWithoutSaving returns True.
' A tree node's FullPath is treated as a path relative to ProjectPaths.Paths.Directory, so
' file-system paths and tree nodes stay aligned.
Imports System.IO
Imports PrivoTix.Manager
Imports PrivoTix.Manager.Project
Imports PrivoTix.Widgets
Imports SettingsManager
Imports StarlyIDEtoolsNS


Partial Public Class StarlyCodeIDE
    Inherits Form


#Region "Logica_Explorer"

    ''' <summary>
    ''' Creates an empty, uniquely numbered file in the folder of the selected explorer node, then
    ''' adds it to the tree and the solution, selects it and turns on renaming. rootDir is a tree
    ''' path; a path with an extension is taken as a file node, so its folder and parent node are
    ''' used instead. For example, "Proj\css\style.css" becomes "Proj\css" and the new node goes
    ''' under the css node.
    ''' </summary>
    Private Sub addTempFile(rootDir As String, selectedNode As TreeNode, selectedNodeParent As TreeNode, Optional fileExt As String = ".sc")
        Try

            Dim newNode As TreeNode

            If Path.HasExtension(rootDir) Then
                rootDir = Path.GetDirectoryName(rootDir)
                newNode = selectedNodeParent
            Else
                newNode = selectedNode
            End If

            ' The tree path is resolved against the project directory to get the real folder on
            ' disk.
            Dim fileDir = Path.Combine(ProjectPaths.Paths.Directory, rootDir)
            ' If File1.sc and File2.sc already exist here, this returns "File3.sc".
            Dim fileName = CheckFileName("File", fileExt, fileDir, 1)
            Dim filePath = Path.Combine(fileDir, fileName)

            ' CheckFileName has already found a free name, so the Else branch is reached only if
            ' the file exists anyway when this check runs.
            If File.Exists(filePath) = False Then
                ' The tree node and the solution entry are made first, and the file is written
                ' after them.
                Dim node = newNode.Nodes.Add(fileName)
                Project.Services.AddNewFileToSolution(rootDir, fileName)
                ' File.CreateText creates a new file; writing an empty string and closing it
                ' leaves a zero-length file and releases the handle.
                Dim sw = File.CreateText(filePath)
                sw.Write(String.Empty)
                sw.Close()
                ' The new node is selected before renaming mode is switched on, so it is the
                ' SelectedNode when SetFileRenaming runs.
                ExplorerTreeView.SelectedNode = node

                SetFileRenaming(True)
            Else
                Throw New Exception(My.Resources.AppResources.notice_sheet_exists)
            End If


        Catch ex As Exception
            ' Every failure, including the duplicate-file case, ends in a critical message box and
            ' is not rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first name of the form FileName + number + FileExt that does not exist in
    ''' FileDir, counting up from startNumber. For example, with "File", ".svg" and 1, where
    ''' File1.svg exists but File2.svg does not, the result is "File2.svg". The loop ends only when
    ''' a free name is found.
    ''' </summary>
    Private Function CheckFileName(ByVal FileName As String, ByVal FileExt As String, ByVal FileDir As String, ByVal startNumber As Integer) As String
        Dim suffix As Integer = startNumber
        Dim fname As String = FileName & suffix.ToString & FileExt
        While True
            fname = FileName & suffix.ToString & FileExt
            If Not File.Exists(Path.Combine(FileDir, fname)) Then
                Exit While
            Else
                suffix += 1
            End If
        End While
        Return fname
    End Function

    Private Sub NewSVGMenu1_Click(sender As Object, e As EventArgs) Handles NewSVGCtxExplorer.Click, NewSVGMenu1.Click
        ' A new empty File1.svg (or the first free number), made as addTempFile makes a new file.
        Dim node As TreeNode = If(ExplorerTreeView.SelectedNode, ExplorerTreeView.Nodes(0))
        ' Both the node and its parent are passed so addTempFile can use the parent when the node
        ' is a file.
        addTempFile(node.FullPath, node, node.Parent, ".svg")
    End Sub

    Private Sub OpenProjectMenu1_Click(sender As Object, e As EventArgs) Handles OpenProjectMenu1.Click
        ' The user is asked only when tabs have unsaved changes and autosave is off; if
        ' ContinueWithoutSaving returns False, the current project stays open.
        If TabsChanges() And SettingsManager.Settings.SaveAuto = False Then
            If Project.Services.ContinueWithoutSaving() Then
                OpenProject()
            End If
        Else
            OpenProject()
        End If
    End Sub

    ''' <summary>
    ''' Loads the chosen solution into the explorer tree and points ProjectPaths at its folder. If
    ''' the project then checks out, it records the project in the recent list, loads resources, and
    ''' updates the title and editor language. On any other outcome the previous paths are restored.
    ''' </summary>
    Private Sub OpenProject()

        If OpenProjectDialog.ShowDialog() = DialogResult.OK Then
            Dim strResult As String

            Try
                strResult = OpenProjectDialog.FileName
                Dim projectDir = Path.GetDirectoryName(strResult)

                ' The current paths must be saved before SearchSolution and SetPath change them,
                ' so that SetPathsBack can return to the project that was open before.
                ProjectPaths.BackupPaths.SetBackupPaths()

                Project.Services.SearchSolution(strResult, ExplorerTreeView)
                ProjectPaths.Paths.SetPath(projectDir, False)

                If ProjectPaths.isProjectOk Then
                    ' The recent-list entry is built from FullPath and SolutionName plus ".scsln",
                    ' not from the dialog's file name.
                    SettingsManager.Settings.UpdateRecentProjects(Path.Combine(ProjectPaths.Paths.FullPath, ProjectPaths.Paths.SolutionName & ".scsln"))
                    LoadResources(projectDir)
                    SetTitle(ProjectPaths.Paths.FileName & " - " & "NorviVex Studio")
                    SetEditorLang()
                Else
                    ' The exception thrown next is caught below, which calls SetPathsBack again
                    ' and shows the message.
                    ProjectPaths.BackupPaths.SetPathsBack()
                    Throw New Exception(My.Resources.AppResources.error_project_info)
                End If

            Catch ex As Exception
                ProjectPaths.BackupPaths.SetPathsBack()
                MsgBox(ex.Message, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the recent-projects submenu every time it opens, so items from the last opening are
    ''' cleared first. Blank entries are skipped and not counted, and the loop stops after 10 items
    ''' are shown.
    ''' </summary>
    Private Sub RecentProjectsMenu1_DropDownOpening(sender As Object, e As EventArgs) Handles RecentProjectsMenu1.DropDownOpening
        Dim recentPaths = SettingsManager.Settings.GetAllRecentProjects()

        RecentProjectsMenu1.DropDownItems.Clear()

        Dim count As Integer = 0

        For Each recentPath As String In recentPaths
            If count >= 10 Then
                'HO DATO UN LIMITE MASSIMO DI OGGETTI AL MENU'
                Exit Sub
            End If

            If Not String.IsNullOrWhiteSpace(recentPath) Then
                count += 1
                ' Replace removes ".scsln" wherever it occurs in the file name, not only at its
                ' end.
                Dim rName = Path.GetFileName(recentPath).Replace(".scsln", String.Empty)

                ' The added item's Text is replaced a few lines below; the Tag keeps the full path
                ' for the click handler.
                Dim item = RecentProjectsMenu1.DropDownItems.Add(recentPath)
                item.BackColor = PrivoTix.Widgets.CustomColors.getIDEColor(SettingsManager.Settings.DarkTheme, "menu_strip_item_backColor")
                item.ForeColor = PrivoTix.Widgets.CustomColors.getIDEColor(SettingsManager.Settings.DarkTheme, "menu_strip_item_foreColor")
                item.Tag = recentPath
                ' Count is read after the Add, so numbering starts at 1. For example, the third
                ' item reads "3 MyApp (...\MyApp.scsln)".
                item.Text = RecentProjectsMenu1.DropDownItems.Count.ToString & " " & rName & " " & "(" & recentPath & ")"
                ' A handler is attached only to items just created, and the earlier items were
                ' cleared above.
                AddHandler item.Click, AddressOf openRecentProject_Click

            End If

        Next

    End Sub

    ''' <summary>
    ''' The path comes from the Tag set when the submenu was built; the same unsaved-changes check
    ''' as OpenProjectMenu1_Click applies.
    ''' </summary>
    Public Sub openRecentProject_Click(sender As Object, e As EventArgs)
        Dim projectPath As String = CType(sender, ToolStripItem).Tag.ToString()

        If TabsChanges() And SettingsManager.Settings.SaveAuto = False Then
            If Project.Services.ContinueWithoutSaving() Then
                OpenRecentProject(projectPath)
            End If
        Else
            OpenRecentProject(projectPath)
        End If

    End Sub

    ''' <summary>
    ''' Works the same way as OpenProject but with a path taken from the recent list. Because that
    ''' path may no longer be valid, a failure offers to remove the entry instead of only reporting
    ''' the error.
    ''' </summary>
    Private Sub OpenRecentProject(sPath As String)

        Try

            Dim projectDir = Path.GetDirectoryName(sPath)

            ProjectPaths.BackupPaths.SetBackupPaths()

            Project.Services.SearchSolution(sPath, ExplorerTreeView)
            ProjectPaths.Paths.SetPath(projectDir, False)

            If ProjectPaths.isProjectOk Then
                SettingsManager.Settings.UpdateRecentProjects(Path.Combine(ProjectPaths.Paths.FullPath, ProjectPaths.Paths.SolutionName & ".scsln"))
                LoadResources(projectDir)
                SetTitle(ProjectPaths.Paths.FileName & " - " & "NorviVex Studio")
                SetEditorLang()
            Else
                ProjectPaths.BackupPaths.SetPathsBack()
                Throw New Exception(My.Resources.AppResources.error_project_info)
            End If

        Catch ex As Exception
            ProjectPaths.BackupPaths.SetPathsBack()

            Dim answer = MsgBox(ex.Message & Environment.NewLine & Environment.NewLine & My.Resources.AppResources.error_ask_delete_ref, MsgBoxStyle.YesNo, My.Resources.AppResources.app_name)
            ' The entry is removed only on Yes; on No it will show up again the next time the
            ' submenu opens.
            If answer = MsgBoxResult.Yes Then DeleteRecentProjectReferenceFromList(sPath)
        End Try

    End Sub

    ''' <summary>
    ''' Any error while removing the entry is swallowed, and the entry then stays in the list.
    ''' </summary>
    Private Sub DeleteRecentProjectReferenceFromList(path As String)
        Try
            SettingsManager.Settings.DeleteRecentProjectFromSettingsFile(path)

        Catch
        End Try
    End Sub


    Private Sub SaveMenu1_Click(sender As Object, e As EventArgs) Handles SaveMenu1.Click, BtnSave.Click
        ' VerifyProject is called before isProjectOk is read, so the save guard uses the current
        ' state.
        ProjectPaths.VerifyProject()

        If Not ProjectPaths.isProjectOk Then
            MsgBox(My.Resources.AppResources.error_project_info, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
            Exit Sub
        End If

        ' Only the selected tab is saved.
        SaveElement(TabControl1.SelectedItem)
    End Sub

    Private Sub SaveAllMenu1_Click(sender As Object, e As EventArgs) Handles BtnSaveAll.Click, SaveAllMenu1.Click
        ProjectPaths.VerifyProject()

        If Not ProjectPaths.isProjectOk Then
            MsgBox(My.Resources.AppResources.error_project_info, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
            Exit Sub
        End If

        SaveAll()
    End Sub

    ''' <summary>
    ''' A tab whose title ends with " *" counts as modified. The marker is removed before the tab is
    ''' saved, so "index.html *" becomes "index.html". Replace removes every " *" in the title.
    ''' </summary>
    Private Sub SaveAll()
        For i = 0 To TabControl1.Items.Count - 1
            If TabControl1.Items(i).Title.EndsWith(" *") Then
                TabControl1.Items(i).Title = TabControl1.Items(i).Title.Replace(" *", String.Empty)
                SaveElement(TabControl1.Items(i))
            End If
        Next
    End Sub

    Private Sub ExportMenu1_Click(sender As Object, e As EventArgs) Handles ExportMenu1.Click

        ProjectPaths.VerifyProject()

        If Not ProjectPaths.isProjectOk Then
            MsgBox(My.Resources.AppResources.error_project_info, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
            Exit Sub
        End If

        ' Export needs both a valid project and agreement about unsaved changes, and checks them
        ' in that order.
        If TabsChanges() And SettingsManager.Settings.SaveAuto = False Then
            If Project.Services.ContinueWithoutSaving() Then
                ExportProject()
            End If
        Else
            ExportProject()
        End If

    End Sub

    ''' <summary>
    ''' Only prepares the export: it stores the chosen folder in PathToExport, brings the log view
    ''' forward, logs the integrity check, and starts TimerExportProject through
    ''' ExportProjectSetEnabled. Nothing is copied in this method.
    ''' </summary>
    Private Sub ExportProject()

        If ExportProjectDialog.ShowDialog() = DialogResult.OK Then
            PathToExport = ExportProjectDialog.SelectedPath

            SetLogcatOnView()

            Log(GetBasicLogText() & " " & My.Resources.AppResources.info_export_check_solution_integrity & Environment.NewLine & Environment.NewLine, infoStyle)

            ExportProjectSetEnabled(True)
        End If

    End Sub

    ''' <summary>
    ''' A single flag sets the busy state, the export timer and every menu or context entry that
    ''' creates or changes project content. True disables those entries while the timer runs, and
    ''' False reverses each setting.
    ''' </summary>
    Private Sub ExportProjectSetEnabled(isExporting As Boolean)

        isDoingImportantStuff = isExporting
        TimerExportProject.Enabled = isExporting

        NewProjectMenu1.Enabled = Not isExporting
        NewFileMenu1.Enabled = Not isExporting
        NewSVGMenu1.Enabled = Not isExporting
        OpenMenu1.Enabled = Not isExporting
        ExportMenu1.Enabled = Not isExporting
        AddResourceMenu1.Enabled = Not isExporting
        AddFaviconMenu1.Enabled = Not isExporting

        AddResCtxExplorer.Enabled = Not isExporting
        NewFolderCtxExplorer.Enabled = Not isExporting
        NewFileCtxExplorer.Enabled = Not isExporting
        NewSVGCtxExplorer.Enabled = Not isExporting
        RenameCtxExplorer.Enabled = Not isExporting
        DeleteCtxExplorer.Enabled = Not isExporting

    End Sub


    ''' <summary>
    ''' Puts the status-strip progress bar back to zero and hides it.
    ''' </summary>
    Private Sub ResetProgressBarBtStrip1()
        ProgressBarBtStrip1.Value = 0
        ProgressBarBtStrip1.Visible = False
    End Sub

    Private Sub ExitMenu1_Click(sender As Object, e As EventArgs) Handles ExitMenu1.Click, ExitCtxNotify.Click
        ' Closing goes through Form.Close, so the form's closing events still run.
        Me.Close()
    End Sub

#End Region


#Region "Logica_edit"

    Private Sub GoToMenu1_Click(sender As Object, e As EventArgs) Handles GoToMenu1.Click, LineColumnBtStrip1.Click
        ' The null-conditional call does nothing when no editor is open.
        CurrentTB?.ShowGoToDialog()
    End Sub

    Private Sub QuickSearchMenu1_Click(sender As Object, e As EventArgs) Handles QuickSearchMenu1.Click
        CurrentTB?.ShowFindDialog()
    End Sub

    Private Sub QuickReplaceMenu1_Click(sender As Object, e As EventArgs) Handles QuickReplaceMenu1.Click
        CurrentTB?.ShowReplaceDialog()
    End Sub

    Private Sub UndoMenu1_Click(sender As Object, e As EventArgs) Handles UndoMenu1.Click, UndoCtxEdit.Click
        ' Both guards are needed: with no tab selected there is no editor, and the focus check
        ' keeps the command from acting on the editor while another control has input focus.
        If TabControl1.SelectedItem Is Nothing Then Exit Sub
        If Not CurrentTB.Focused Then Exit Sub

        CurrentTB.Undo()
    End Sub

    Private Sub RedoMenu1_Click(sender As Object, e As EventArgs) Handles RedoMenu1.Click, RedoCtxEdit.Click
        If TabControl1.SelectedItem Is Nothing Then Exit Sub
        If Not CurrentTB.Focused Then Exit Sub

        CurrentTB.Redo()
    End Sub

    Private Sub CutMenu1_Click(sender As Object, e As EventArgs) Handles CutMenu1.Click, CutCtxEdit.Click
        If TabControl1.SelectedItem Is Nothing Then Exit Sub
        If Not CurrentTB.Focused Then Exit Sub

        CurrentTB.Cut()
    End Sub

    Private Sub CopyMenu1_Click(sender As Object, e As EventArgs) Handles CopyMenu1.Click, CopyCtxEdit.Click
        If TabControl1.SelectedItem Is Nothing Then Exit Sub
        If Not CurrentTB.Focused Then Exit Sub

        CurrentTB.Copy()
    End Sub

    Private Sub PasteMenu1_Click(sender As Object, e As EventArgs) Handles PasteMenu1.Click, PasteCtxEdit.Click
        If TabControl1.SelectedItem Is Nothing Then Exit Sub
        If Not CurrentTB.Focused Then Exit Sub

        CurrentTB.Paste()
    End Sub

    Private Sub DeleteTextMenu1_Click(sender As Object, e As EventArgs) Handles DeleteTextMenu1.Click, DeleteCtxEdit.Click
        If TabControl1.SelectedItem Is Nothing Then Exit Sub
        If Not CurrentTB.Focused Then Exit Sub

        ' Replacing the selection with an empty string deletes it.
        CurrentTB.SelectedText = String.Empty
    End Sub

    Private Sub SelectAllMenu1_Click(sender As Object, e As EventArgs) Handles SelectAllMenu1.Click, SelectAllCtxEdit.Click
        If TabControl1.SelectedItem Is Nothing Then Exit Sub
        If Not CurrentTB.Focused Then Exit Sub

        CurrentTB.SelectAll()
    End Sub

#End Region


#Region "Logica_View"

    Private Sub ViewExplorerMenu1_Click(sender As Object, e As EventArgs) Handles ViewExplorerMenu1.Click

        ' The item's Checked state decides whether the panel is shown or hidden; index 0 picks the
        ' explorer page of the long panel.
        Select Case ViewExplorerMenu1.Checked
            Case True
                ShowPnlLongMenu(0)
            Case False
                HidePnlLongMenu()
        End Select

    End Sub

    Private Sub ViewToolboxMenu1_Click(sender As Object, e As EventArgs) Handles ViewToolboxMenu1.Click

        Select Case ViewToolboxMenu1.Checked
            Case True
                ' Index 1 picks the toolbox page.
                ShowPnlLongMenu(1)
            Case False
                HidePnlLongMenu()
        End Select

    End Sub

    Private Sub ViewActivitiesMenu1_Click(sender As Object, e As EventArgs) Handles ViewActivitiesMenu1.Click

        Select Case ViewActivitiesMenu1.Checked
            Case True
                ' Bottom-view indexes used here are 0 for activities, 1 for logcat and 2 for the
                ' error list.
                ShowBottomView(0)
            Case False
                HideBottomView()
        End Select

    End Sub

    Private Sub ViewLogcatMenu1_Click(sender As Object, e As EventArgs) Handles ViewLogcatMenu1.Click
        Select Case ViewLogcatMenu1.Checked
            Case True
                ShowBottomView(1)
            Case False
                HideBottomView()
        End Select

    End Sub

    Private Sub ViewErrorListMenu1_Click(sender As Object, e As EventArgs) Handles ViewErrorListMenu1.Click
        Select Case ViewErrorListMenu1.Checked
            Case True
                ShowBottomView(2)
            Case False
                HideBottomView()
        End Select
    End Sub

    Private Sub ViewTerminalMenu1_Click(sender As Object, e As EventArgs) Handles ViewTerminalMenu1.Click
        ' "cd /d" changes the drive as well as the folder. The project path is quoted so that
        ' paths containing spaces work.
        Dim cmdCommand As String = "cd /d """ + ProjectPaths.Paths.FullPath + """"
        Dim cmdClear As String = "cls"
        Dim cmdEcho As String = "echo NorviVex Studio - Terminal"
        Dim cmdCopyright As String = "echo " + My.Application.Info.Copyright

        ' Create a new ProcessStartInfo object
        Dim processStartInfo As New ProcessStartInfo()
        processStartInfo.FileName = "cmd"
        ' /k keeps the console open after the chained commands run. The chain is cd, cls and then
        ' two echo lines, joined with "&" and wrapped in one pair of quotes.
        processStartInfo.Arguments = $"/k ""{cmdCommand} & {cmdClear} & {cmdEcho} & {cmdCopyright}"""
        processStartInfo.UseShellExecute = True


        Diagnostics.Process.Start(processStartInfo)
    End Sub


#End Region


#Region "Logica_Resources"

    Private Sub OpenInExplorerCtxExplorer_Click(sender As Object, e As EventArgs) Handles OpenInExplorerCtxExplorer.Click
        ' A file node is mapped to its folder, so the shell always opens a directory inside the
        ' project.
        Dim rootDir As String = ExplorerTreeView.SelectedNode.FullPath

        If Path.HasExtension(rootDir) Then
            rootDir = Path.GetDirectoryName(rootDir)
        End If

        Dim folderPath = Path.Combine(ProjectPaths.Paths.Directory, rootDir)

        ' With UseShellExecute, the shell opens the folder path in its default handler.
        ShellStart.Start(New ProcessStartInfo() With {
            .FileName = folderPath,
            .UseShellExecute = True
        })
    End Sub

    Private Sub AddResourceMenu1_Click(sender As Object, e As EventArgs) Handles AddResCtxExplorer.Click, AddResourceMenu1.Click
        If AddResxDialog.ShowDialog() = DialogResult.OK Then
            addResourceToProject(AddResxDialog.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Copies an outside file into the folder of the selected explorer node, adds a tree node and
    ''' registers it in the solution. If the solution already holds that relative path, it offers
    ''' the AddFileName dialog instead, giving it everything it needs to finish the copy under a new
    ''' name.
    ''' </summary>
    Private Sub addResourceToProject(sourcePath As String)
        Dim newNode As TreeNode
        Dim fileName = Path.GetFileName(sourcePath)
        Dim fileExt = Path.GetExtension(fileName)
        ' With nothing selected, the file goes into the project's root.
        Dim selectedNode As TreeNode = If(ExplorerTreeView.SelectedNode, ExplorerTreeView.Nodes(0))
        Dim rootDir As String = selectedNode.FullPath

        If Path.HasExtension(rootDir) Then
            rootDir = Path.GetDirectoryName(rootDir)
            newNode = selectedNode.Parent
        Else
            newNode = selectedNode
        End If

        Dim fileDir = Path.Combine(ProjectPaths.Paths.Directory, rootDir)
        Dim destPath = Path.Combine(fileDir, fileName)

        Try
            ' The solution is checked with a relative path such as "Proj\img\logo.png", not with
            ' the path on disk.
            If Not Project.Services.IsFileInTheSolution(rootDir & "\" & fileName) Then
                ' File.Copy without the overwrite flag throws if the file already exists on disk,
                ' even when the solution does not list it, and that lands in the Catch.
                File.Copy(sourcePath, destPath)
                newNode.Nodes.Add(fileName)
                Project.Services.AddNewFileToSolution(rootDir, fileName)
            Else
                Dim answer = MsgBox(My.Resources.AppResources.notice_ask_rename_file, MsgBoxStyle.YesNo, My.Resources.AppResources.app_name)
                If answer = MsgBoxResult.Yes Then
                    Dim dialog = New AddFileName With {
                        .sourcePath = sourcePath,
                        .extension = fileExt,
                        .rootDir = rootDir,
                        .fileDir = fileDir,
                        .selectedNode = newNode
                    }
                    dialog.ShowDialog()
                End If
            End If

        Catch ex As Exception
            ' The generic resource error is shown in place of ex.Message.
            MsgBox(My.Resources.AppResources.error_resource_info, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the general resource command, this one first requires a valid project, then uses the
    ''' same copy path with a separate file dialog.
    ''' </summary>
    Private Sub AddFaviconMenu1_Click(sender As Object, e As EventArgs) Handles AddFaviconMenu1.Click
        ProjectPaths.VerifyProject()

        If Not ProjectPaths.isProjectOk Then
            MsgBox(My.Resources.AppResources.error_project_info, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
            Exit Sub
        End If

        If AddIconDialog.ShowDialog() = DialogResult.OK Then
            addResourceToProject(AddIconDialog.FileName)
        End If
    End Sub

#End Region


#Region "Logica_Run"

    Private Sub RunReleaseMenu1_Click(sender As Object, e As EventArgs) Handles RunReleaseMenu1.Click, RunReleaseCtxNotify.Click

        ' Running needs an active editor, because RunAccepted reads CurrentTB.Language.
        If CurrentTB Is Nothing OrElse TabControl1.Items.Count <= 0 Then Exit Sub

        ProjectPaths.VerifyProject()

        If ProjectPaths.isProjectOk Then
            If TabsChanges() And SettingsManager.Settings.SaveAuto = False Then
                If Project.Services.ContinueWithoutSaving() Then
                    RunAccepted()
                End If
            Else
                RunAccepted()
            End If
        Else
            MsgBox(My.Resources.AppResources.error_project_info, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
        End If

    End Sub

    ''' <summary>
    ''' When the web server is enabled and IsWebServerOk passes, the server support files are
    ''' ensured by CheckAndCreateFiles from the app's Resx\Server folder into LocalhostDir, and then
    ''' index.php is opened at the localhost address. When it is disabled, the user is offered the
    ''' setup dialog instead.
    ''' </summary>
    Private Sub RunLocalhostMenu1_Click(sender As Object, e As EventArgs) Handles RunLocalhostMenu1.Click
        Select Case SettingsManager.Settings.UseWebServer
            Case True
                Try
                    If PrivoTix.Widgets.ManageWebServer.IsWebServerOk(SettingsManager.Settings.LocalhostDir, SettingsManager.Settings.LocalhostPort, SettingsManager.Settings.LocalhostAddress) Then
                        Dim url As String = extra.CombineUrl(New String() {SettingsManager.Settings.LocalhostAddress, "index.php"})
                        Dim targetDir As String = SettingsManager.Settings.LocalhostDir
                        Dim sourceDir As String = Path.Combine(My.Application.Info.DirectoryPath, "Resx\Server\")

                        PrivoTix.Widgets.ManageWebServer.CheckAndCreateFiles(targetDir, sourceDir)

                        ShellStart.Start(New ProcessStartInfo() With {
                            .FileName = url,
                            .UseShellExecute = True
                        })

                    Else
                        Throw New Exception(My.Resources.AppResources.error_invalid_server_path)
                    End If


                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
                End Try
                'MSG ASK CONFIGURE WEBSERVER'
            Case False
                Dim answer = MsgBox(My.Resources.AppResources.notice_ask_configure_server, MsgBoxStyle.YesNo, My.Resources.AppResources.app_name)
                If answer = MsgBoxResult.Yes Then
                    Dim dialog = New SetupPath
                    dialog.ShowDialog()
                End If


        End Select
    End Sub

    Private Sub UseWebServerMenu1_CheckedChanged(sender As Object, e As EventArgs) Handles UseWebServerMenu1.CheckedChanged
        ' The value is stored as the string "True" or "False". SetSettingsInVariables then
        ' refreshes the cached settings, so Settings.UseWebServer reflects the change.
        SettingsManager.Settings.SetSettingValue("use_web_server", UseWebServerMenu1.Checked.ToString())
        SettingsManager.Settings.SetSettingsInVariables()
    End Sub

    Private Sub WebServerMenu1_Click(sender As Object, e As EventArgs) Handles WebServerMenu1.Click, WebServerCtxNotify.Click
        Dim dialog = New SetupPath
        dialog.ShowDialog()
    End Sub

    ''' <summary>
    ''' Picks how the current sheet is run. The languages in the first Case do nothing here. Other
    ''' sheets go to the local server when it is enabled and passes its check; if the check fails,
    ''' an error is shown and the file is opened directly. With the server off, PHP sheets first
    ''' offer the server setup (choosing Yes opens setup without running), and every other sheet is
    ''' opened directly.
    ''' </summary>
    Private Sub RunAccepted()
        Select Case CurrentTB.Language
            Case Language.CSharp, Language.VB, Language.Cpp, Language.C, Language.Java, Language.Python, Language.Batch, Language.PowerShell

            Case Else

                Select Case SettingsManager.Settings.UseWebServer
                    Case True
                        If PrivoTix.Widgets.ManageWebServer.IsWebServerOk(SettingsManager.Settings.LocalhostDir, SettingsManager.Settings.LocalhostPort, SettingsManager.Settings.LocalhostAddress) Then
                            SendToLocalhost()
                        Else
                            MsgBox(My.Resources.AppResources.error_invalid_server_path)
                            Run(ProjectPaths.CurrentSheet.FullPath)
                        End If

                    Case False
                        If CurrentTB.Language = Language.PHP Then

                            Dim answer = MsgBox(My.Resources.AppResources.notice_ask_configure_server, MsgBoxStyle.YesNo, My.Resources.AppResources.app_name)

                            If answer = MsgBoxResult.Yes Then
                                Dim dialog = New SetupPath
                                dialog.ShowDialog()
                            Else
                                Run(ProjectPaths.CurrentSheet.FullPath)
                            End If

                        Else
                            Run(ProjectPaths.CurrentSheet.FullPath)
                        End If

                End Select
        End Select
    End Sub

    ''' <summary>
    ''' With UseShellExecute, a file path or a URL opens in whatever the system associates with it.
    ''' </summary>
    Private Sub Run(PathToRun As String)
        ShellStart.Start(New ProcessStartInfo() With {
            .FileName = PathToRun,
            .UseShellExecute = True
        })
    End Sub

    ''' <summary>
    ''' Copies the whole project folder to LocalhostDir\FileName, replacing any earlier copy,
    ''' removes the solution file from the copy, and opens the current sheet's URL. The URL is the
    ''' localhost address, the project folder name and CurrentSheet.Root, joined by
    ''' extra.CombineUrl.
    ''' </summary>
    Private Sub SendToLocalhost()
        Try

            Dim dest = Path.Combine(SettingsManager.Settings.LocalhostDir, ProjectPaths.Paths.FileName)

            ' The old copy is deleted first, so files removed from the project do not linger on
            ' the server.
            If Directory.Exists(dest) Then Directory.Delete(dest, True)
            CopyDirectory(ProjectPaths.Paths.FullPath, dest)
            ' This points at the .scsln inside dest. File.Delete does not throw when the file is
            ' absent.
            File.Delete(Path.Combine(SettingsManager.Settings.LocalhostDir, ProjectPaths.Paths.FileName, ProjectPaths.Paths.SolutionName & ".scsln"))

            Dim url As String = extra.CombineUrl(New String() {SettingsManager.Settings.LocalhostAddress, ProjectPaths.Paths.FileName, ProjectPaths.CurrentSheet.Root})
            Run(url)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
        End Try
    End Sub

    ''' <summary>
    ''' Recursively copies sourcePath into destinationPath, creating folders as needed and
    ''' overwriting existing files. Subfolders whose names start with "." are skipped, but files
    ''' with such names are still copied.
    ''' </summary>
    Private Sub CopyDirectory(sourcePath As String, destinationPath As String)
        Dim sourceDirInfo As New DirectoryInfo(sourcePath)

        If Not Directory.Exists(destinationPath) Then Directory.CreateDirectory(destinationPath)

        For Each fsInfo As FileSystemInfo In sourceDirInfo.GetFileSystemInfos()
            Dim destinationFilePath As String = Path.Combine(destinationPath, fsInfo.Name)

            If TypeOf fsInfo Is FileInfo Then
                File.Copy(fsInfo.FullName, destinationFilePath, True)
            ElseIf Not fsInfo.Name.StartsWith(".") Then
                CopyDirectory(fsInfo.FullName, destinationFilePath)
            End If
        Next
    End Sub

#End Region


#Region "Logica_addiconalmenostrip"

    Private Sub LanguageMenu1_Click(sender As Object, e As EventArgs) Handles LanguageMenu1.Click

    End Sub


#End Region

#Region "Logica_Menu_DefaultView"

    Private Sub DarkThemeMenu1_Click(sender As Object, e As EventArgs) Handles DarkThemeMenu1.Click
        ' The setting is saved, the cached values are reloaded, and only then is SetTheme called,
        ' so it reads the new value.
        SettingsManager.Settings.SetSettingValue("dark_theme", DarkThemeMenu1.Checked.ToString())
        SettingsManager.Settings.SetSettingsInVariables()
        SetTheme()
    End Sub
    Private Sub SaveAutoMenu1_Click(sender As Object, e As EventArgs) Handles SaveAutoMenu1.Click
        SettingsManager.Settings.SetSettingValue("save_auto", SaveAutoMenu1.Checked.ToString())
        SettingsManager.Settings.SetSettingsInVariables()

        ' Turning autosave on saves the modified tabs right away if the project is valid; turning
        ' it off only stores the setting.
        If SaveAutoMenu1.Checked Then
            ProjectPaths.VerifyProject()
            If ProjectPaths.isProjectOk Then SaveAll()
        End If

    End Sub

    Private Sub CodeValidatorMenu1_CheckedChanged(sender As Object, e As EventArgs) Handles CodeValidatorMenu1.CheckedChanged
        ' Only unchecking has an effect here, which is to clear or disable the error list.
        If CodeValidatorMenu1.Checked = False Then DisableErrorList()
    End Sub

#End Region

#Region "Logica_Impostazioni"

    Private Sub EnglishLangMenu1_Click(sender As Object, e As EventArgs) Handles EnglishLangMenu1.Click
        ' The first argument is the culture name and the second is the display name passed to
        ' SetCulture.
        SetCulture("en-US", "English")
    End Sub

    Private Sub ItalianLangMenu1_Click(sender As Object, e As EventArgs) Handles ItalianLangMenu1.Click
        SetCulture("it-IT", "Italiano")
    End Sub

    Private Sub EnglishLangMenu1_CheckedChanged(sender As Object, e As EventArgs) Handles EnglishLangMenu1.CheckedChanged
        ' The two language items keep each other opposite. The change this makes fires the other
        ' item's CheckedChanged, which sets this item to the value it already has, so no further
        ' event follows.
        ItalianLangMenu1.Checked = Not EnglishLangMenu1.Checked
    End Sub

    Private Sub ItalianLangMenu1_CheckedChanged(sender As Object, e As EventArgs) Handles ItalianLangMenu1.CheckedChanged
        EnglishLangMenu1.Checked = Not ItalianLangMenu1.Checked
    End Sub

#End Region

End Class
