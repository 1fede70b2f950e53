' Drives the project explorer tree and the toolbox list in the IDE's main form. Double-clicking a
' tree item routes it by extension: text types open in editor tabs (after an offer to create a
' missing file from a template), images open in a modal viewer, and other types can be handed to
' the shell. Renaming runs through AfterLabelEdit, which validates the label before SetupResources
' renames on disk, updates the solution and closes or reopens affected tabs. The OldLabel,
' NewLabel and isJustCreated fields carry rename state between these handlers, and
' CancelFileRenaming resets them. Toolbox items can be dragged out or inserted into the current
' editor.
Imports System.IO
Imports PrivoTix
Imports PrivoTix.Manager.Project
Imports StarlyCode_tools
Imports StarlyIDEtoolsNS
Imports MultiTabStrip

Partial Public Class StarlyCodeIDE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Also bound to OpenCtxExplorer.Click. A node whose parent is a TreeNode is treated as a
    ''' project item, while a parentless node whose text equals the solution file name opens the
    ''' solution file itself.
    ''' </summary>
    Private Sub ExplorerTreeView_DoubleClick(sender As Object, e As EventArgs) Handles ExplorerTreeView.DoubleClick, OpenCtxExplorer.Click
        Try
            ' The Parent check comes first so that root nodes fall through to the ElseIf and reach
            ' the solution-file branch.
            If ExplorerTreeView.SelectedNode.Parent IsNot Nothing Then
                If ExplorerTreeView.SelectedNode.Parent.GetType Is GetType(TreeNode) Then
                    'it is file, so open it

                    'verify first if project is ok
                    ProjectPaths.VerifyProject()
                    ' VerifyProject must run before isProjectOk is read, so that no paths below
                    ' are built from project info that failed verification.
                    If ProjectPaths.isProjectOk = False Then
                        MsgBox(My.Resources.AppResources.error_project_info, vbCritical, My.Resources.AppResources.app_name)
                        Exit Sub
                    End If

                    'these cases select TABS to be opened (supported only)
                    Dim TreePath As String = ExplorerTreeView.SelectedNode.FullPath
                    ' The disk path is the project directory joined with the node's FullPath, so
                    ' node texts must mirror the folder layout under that directory.
                    Dim NameWithExt As String = Path.GetFileName(TreePath)
                    ' Folder nodes give an empty extension and are skipped entirely by the check
                    ' below.
                    Dim Ext As String = Path.GetExtension(NameWithExt).ToLower

                    'path of the file
                    Dim SelectedFullPath As String = Path.Combine(ProjectPaths.Paths.Directory, TreePath)

                    'files
                    If Not Ext = String.Empty Then
                        Select Case Ext
                            ' Path.GetExtension returns the whole name for dot-files, so
                            ' ".htaccess" and ".gitignore" yield themselves and match here. The
                            ' extension is in lower case, so ".HTML" matches ".html".
                            Case ".html", ".htm", ".css", ".js", ".php", ".xml", ".txt", ".rtf", ".svg", ".htaccess", ".gitattributes", ".gitignore", ".cs", ".vb", ".scres"
                                'SelectedFullPath
                                If Not System.IO.File.Exists(SelectedFullPath) Then
                                    'tosave tree path
                                    If Services.AskForCreateFile(NameWithExt) = True Then
                                        ' The name is checked only after the user agrees to create
                                        ' the file. An invalid name rolls back the node, and the
                                        ' thrown exception is reported by the outer Catch as a
                                        ' message box.
                                        If Not Validator.IsValidName(NameWithExt) Then
                                            ErrorOpeningFileDeleteFromIDE(TreePath, SelectedFullPath)
                                            Throw New Exception(My.Resources.AppResources.error_cannot_generate_file_not_valid_name)
                                        End If

                                        Try
                                            ' The template text is built from the app directory,
                                            ' the extension, the file name and the user's full
                                            ' name from settings. The same string goes to disk and
                                            ' to the editor, so the new tab and the file start out
                                            ' identical.
                                            Dim LangCode As String = Services.SetLanguageCode(My.Application.Info.DirectoryPath, Ext, NameWithExt, String.Concat(SettingsManager.Settings.UserName, " ", SettingsManager.Settings.UserSurname))
                                            ' CreateText creates the file, and the writer is
                                            ' closed before any tab is opened, which releases the
                                            ' file handle.
                                            Dim sw As StreamWriter = File.CreateText(SelectedFullPath)
                                            sw.Write(LangCode)
                                            sw.Close()

                                            'File opened with new template -> so open it and save Tree Node
                                            If Not IsTabAlreadyOpened(SelectedFullPath) Then
                                                'It's added for your convenience
                                                ProjectPaths.CurrentSheet.SetCurrentSheet(SelectedFullPath)
                                                ' SetCurrentSheet precedes CreateTab, and the text
                                                ' is assigned before ClearUndo, so the undo history
                                                ' starts from the loaded contents.
                                                CreateTab(SelectedFullPath)
                                                Services.AddOpenedTabReferenceToSolution(TreePath)
                                                CurrentTB.Text = LangCode
                                                CurrentTB.ClearUndo()
                                                SetEditorLang()
                                            Else
                                                'ALREADY OPENED
                                                Dim openTabIndex As Integer = FindTabIndex(SelectedFullPath)
                                                ' The file was missing on disk but a tab for its
                                                ' path was open, so that tab is selected and passed
                                                ' to SaveElement.
                                                TabControl1.SelectedItem = TabControl1.Items(openTabIndex)
                                                SaveElement(TabControl1.SelectedItem)
                                                CurrentTB.ClearUndo()
                                            End If
                                        Catch ex As Exception
                                            ' Any failure while writing or opening the new file
                                            ' removes its solution entry, tab and tree node.
                                            ErrorOpeningFileDeleteFromIDE(TreePath, SelectedFullPath)
                                            MsgBox(ex.Message, vbCritical, My.Resources.AppResources.app_name)
                                        End Try
                                    Else
                                        'answer NO
                                        ErrorOpeningFileDeleteFromIDE(TreePath, SelectedFullPath)
                                    End If

                                Else
                                    'Opening file in Tree Node
                                    If Not IsTabAlreadyOpened(SelectedFullPath) Then
                                        'It's added for your convenience
                                        ProjectPaths.CurrentSheet.SetCurrentSheet(SelectedFullPath)
                                        CreateTab(SelectedFullPath)
                                        Services.AddOpenedTabReferenceToSolution(TreePath)
                                        ' Existing files are loaded as their full text from disk
                                        ' into the new tab.
                                        CurrentTB.Text = System.IO.File.ReadAllText(SelectedFullPath)
                                        CurrentTB.ClearUndo()
                                        SetEditorLang()
                                    Else
                                        Dim openTabIndex As Integer = FindTabIndex(SelectedFullPath)
                                        TabControl1.SelectedItem = TabControl1.Items(openTabIndex)
                                    End If
                                End If
                            ' Image types never become tabs. ShowDialog blocks until the viewer is
                            ' closed.
                            Case ".jpg", ".jpeg", ".jpe", ".jfif", ".png", ".bmp", ".dib", ".gif", ".tif", ".tiff", ".ico"
                                Dim IMGView As IMGViewer = New IMGViewer With {
                                    .ImgLoad = SelectedFullPath
                                }
                                IMGView.ShowDialog()
                            ' Audio types are matched with no action, so they do not reach the
                            ' "not supported" prompt below.
                            Case ".m4a", ".mid", ".mp3", ".ogg", ".wav", ".wma"
                            ' .sc nodes are not opened. Instead, they enter renaming through
                            ' SetFileRenaming with True as its argument.
                            Case ".sc"
                                SetFileRenaming(True)
                            Case Else
                                ' For any other extension, answering Yes passes the start info to
                                ' ShellStart.Start. UseShellExecute makes the path open through
                                ' its registered file association rather than as an executable.
                                Dim res As MsgBoxResult = MsgBox(My.Resources.AppResources.notice_file_not_supported, MsgBoxStyle.YesNo, My.Resources.AppResources.app_name)
                                If res = MsgBoxResult.Yes Then
                                    Dim p As New ProcessStartInfo
                                    p.FileName = SelectedFullPath
                                    p.UseShellExecute = True
                                    ShellStart.Start(p)
                                End If
                        End Select
                    End If

                End If
            ElseIf ExplorerTreeView.SelectedNode.Text = ProjectPaths.Paths.FileName Then
                ' Unlike project items, the solution file is opened without
                ' AddOpenedTabReferenceToSolution.
                Dim SelectedFullPath As String = ProjectPaths.Paths.SolutionPath

                If Not IsTabAlreadyOpened(SelectedFullPath) Then
                    'It's added for your convenience
                    ProjectPaths.CurrentSheet.SetCurrentSheet(SelectedFullPath)
                    CreateTab(SelectedFullPath)
                    CurrentTB.Text = System.IO.File.ReadAllText(SelectedFullPath)
                    CurrentTB.ClearUndo()
                    SetEditorLang()
                Else
                    Dim openTabIndex As Integer = FindTabIndex(SelectedFullPath)
                    TabControl1.SelectedItem = TabControl1.Items(openTabIndex)
                End If
            End If

        Catch ex As NullReferenceException
            ' Double-clicking with no node selected makes SelectedNode Nothing, and the resulting
            ' NullReferenceException is only written to the console, not shown to the user.
            Console.WriteLine(ex.StackTrace)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, My.Resources.AppResources.app_name)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the node under the mouse rather than the selection. Only nodes below the root with no
    ''' extension are toggled, so the root and file nodes never expand or collapse here.
    ''' </summary>
    Private Sub ExplorerTreeView_MouseClick(sender As Object, e As MouseEventArgs) Handles ExplorerTreeView.MouseClick
        If e.Button = MouseButtons.Left Then
            Try
                'make sure to add folders/folders, not files
                Dim selectedNode As TreeNode = ExplorerTreeView.GetNodeAt(e.X, e.Y)
                If selectedNode IsNot Nothing Then

                    If selectedNode.Parent IsNot Nothing Then
                        'allows [-] only on folders, not on items
                        If selectedNode.Parent.GetType Is GetType(TreeNode) Then

                            'Stupid technique just to add expand/collapse on folders 
                            'UNDER root (do not expand root)
                            'ex: Explore - folder - expand | explore > folder > file > do not expand
                            Dim TreePath As String = selectedNode.FullPath
                            Dim NameWithExt As String = Path.GetFileName(TreePath)
                            Dim Ext As String = Path.GetExtension(NameWithExt)

                            ' Folders are recognised only by an empty extension, so a folder whose
                            ' name contains a dot is not toggled by a click.
                            If Ext = String.Empty Then
                                selectedNode.Toggle()
                            End If

                        End If
                    End If

                End If
            Catch ex As NullReferenceException
                Console.WriteLine(ex.StackTrace)
            Catch ex As Exception
                MsgBox(ex.Message, vbCritical, My.Resources.AppResources.app_name)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Rolls back an item: first its solution entry, then its tab if one is open, then the
    ''' currently selected tree node. This relies on the selection still being the node that failed.
    ''' </summary>
    Private Sub ErrorOpeningFileDeleteFromIDE(treePath As String, selectedFullPath As String)
        Services.DeleteFileFromSolution(treePath)
        If IsTabAlreadyOpened(selectedFullPath) = True Then
            CloseTab(selectedFullPath, treePath)
        End If
        ExplorerTreeView.SelectedNode.Remove()
    End Sub

    ''' <summary>
    ''' LabelEdit is switched off at once, so another rename has to enable it again. Both paths are
    ''' built before validation: with tree path "proj\src\a.html" and label "b.html", newPath
    ''' becomes "proj\src\b.html" and newResPath is the same name beside the old file on disk.
    ''' </summary>
    Private Sub ExplorerTreeView_AfterLabelEdit(sender As Object, e As NodeLabelEditEventArgs) Handles ExplorerTreeView.AfterLabelEdit

        'Advert: SetupResources(resPath, newResPath, isFolder, treePath, newPath)
        ExplorerTreeView.LabelEdit = False
        ' The trimmed label is stored in the shared NewLabel field, and the checks below use it.
        NewLabel = Trim(e.Label)
        Dim resPath As String = Path.Combine(ProjectPaths.Paths.Directory, ExplorerTreeView.SelectedNode.FullPath)
        Dim newResPath As String = Path.Combine(Path.GetDirectoryName(resPath), NewLabel)

        Dim treePath As String = ExplorerTreeView.SelectedNode.FullPath
        Dim newPath As String = Path.Combine(Path.GetDirectoryName(treePath), NewLabel).Replace("/", "\")

        ' WinForms passes a Nothing label when the edit is cancelled. An empty label is also
        ' dropped, silently, with the rename state reset.
        If e.Label Is Nothing OrElse e.Label.Length = 0 Then
            e.CancelEdit = True
            CancelFileRenaming(Nothing, False)
            Exit Sub
        End If

        'File not created
        If Validator.IsValidName(NewLabel) = False Then
            e.CancelEdit = True
            CancelFileRenaming(My.Resources.AppResources.notice_enter_valid_name, True)
            Exit Sub
        End If

        'OLD label was a file, new label cannot be a folder
        If Path.HasExtension(OldLabel) = True And Path.HasExtension(NewLabel) = False Then
            e.CancelEdit = True
            CancelFileRenaming(My.Resources.AppResources.notice_cannot_turn_into_folder, True)
            Exit Sub
        End If

        ' Mirrors the check above: an item whose old label has no extension, such as "img", cannot
        ' be renamed to "img.png".
        If Path.HasExtension(OldLabel) = False And Path.HasExtension(NewLabel) = True Then
            e.CancelEdit = True
            CancelFileRenaming(My.Resources.AppResources.notice_cannot_turn_into_file, True)
            Exit Sub
        End If

        'folder 
        Try
            ' A path with no extension, or a folder on disk whose name contains a dot, is a folder.
            If Path.GetExtension(resPath) = String.Empty OrElse Directory.Exists(resPath) Then
                'is a folder
                SetupResources(resPath, newResPath, True, treePath, newPath)
            Else
                'file
                SetupResources(resPath, newResPath, False, treePath, newPath)
            End If

        Catch ex As Exception
            ' isJustCreated is captured before CancelFileRenaming clears it, so SetFileRenaming
            ' receives the value it had before the failed attempt.
            e.CancelEdit = True
            Dim justCreated As Boolean = isJustCreated
            CancelFileRenaming(ex.Message, True)
            SetFileRenaming(justCreated)
        End Try

    End Sub

    ''' <summary>
    ''' Clears all three rename state fields. MessageEx is used only when ShowMessage is True, so
    ''' callers pass Nothing otherwise.
    ''' </summary>
    Private Sub CancelFileRenaming(MessageEx As String, ShowMessage As Boolean)
        isJustCreated = False
        OldLabel = String.Empty
        NewLabel = String.Empty
        If ShowMessage = True Then MsgBox(MessageEx, vbCritical, My.Resources.AppResources.app_name)
    End Sub

    ''' <summary>
    ''' Rename changes the disk first and the solution second. If the disk rename throws, the
    ''' solution is left as it was and AfterLabelEdit's Catch handles the error.
    ''' </summary>
    Private Sub SetupResources(resPath As String, newResPath As String, isFolder As Boolean, treePath As String, newTreePath As String)
        If isFolder = True Then
            Rename(resPath, newResPath)
            Services.RenameFolderInSolution(treePath, newTreePath)

            'rename FOLDER in FOLDER: close all tabs and reopen (FASTER)

            'VAR mode
            Dim tabsToBeClosedList As List(Of String)
            ' Tabs whose paths lie under the old folder are closed, each with its tree path
            ' rewritten. For example, renaming "proj\old" to "proj\new" turns "proj\old\a.css"
            ' into "proj\new\a.css".
            tabsToBeClosedList = TabsOpenedBySpecificFolderPath(resPath)
            For Each tabPath In tabsToBeClosedList
                Dim tabTreePath As String = GetTreePath(tabPath).Replace(treePath, newTreePath)
                CloseTab(tabPath, tabTreePath)
            Next


        ElseIf System.IO.File.Exists(resPath) Then
            Rename(resPath, newResPath)
            Services.RenameFileInSolution(treePath, newTreePath)

            ' A tab open on the renamed file is closed under its old path and reopened from the
            ' new path, with contents read back from disk.
            If IsTabAlreadyOpened(resPath) = True Then
                CloseTab(resPath, treePath)
                ProjectPaths.CurrentSheet.SetCurrentSheet(newResPath)
                CreateTab(newResPath)
                CurrentTB.Text = System.IO.File.ReadAllText(newResPath)
                CurrentTB.ClearUndo()
                SetEditorLang()
            ElseIf isJustCreated = True And Services.isSupportedTab(Path.GetExtension(newTreePath)) Then
                isJustCreated = False
                'It's added for your convenience
                ProjectPaths.CurrentSheet.SetCurrentSheet(newResPath)
                CreateTab(newResPath)
                Services.AddOpenedTabReferenceToSolution(newTreePath)
                CurrentTB.Text = System.IO.File.ReadAllText(newResPath)
                CurrentTB.ClearUndo()
                SetEditorLang()
            End If
        Else
            'file does not exists, error!
            ExplorerTreeView.SelectedNode.Remove()
            ' The node is removed before throwing, so the tree stops showing an item that is
            ' absent on disk. The caller's Catch displays the message.
            Throw New Exception(My.Resources.AppResources.error_file_does_not_exists)
        End If
    End Sub

    Private Sub ToolboxListView_VisibleChanged(sender As Object, e As EventArgs) Handles ToolboxListView.VisibleChanged
        If ToolboxListView.Visible Then
            ' The shared panel header shows this title whenever the toolbox list becomes visible.
            AdvPanelText.Text = "TOOLBOX"
        End If
    End Sub

    Private Sub ToolboxListView_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolboxListView.MouseDown
        ' A drag starts only if an item is already selected and an item lies under the cursor. The
        ' ListViewItem itself is the drag payload.
        If e.Button = MouseButtons.Left AndAlso ToolboxListView.SelectedItems.Count > 0 Then
            Dim selectedItem As ListViewItem = ToolboxListView.GetItemAt(e.X, e.Y)

            If selectedItem IsNot Nothing Then
                ToolboxListView.DoDragDrop(selectedItem, DragDropEffects.Copy)
            End If
        End If
    End Sub

    Private Sub ToolboxListView_DragEnter(sender As Object, e As DragEventArgs) Handles ToolboxListView.DragEnter
        ' Only ListViewItem payloads are accepted, so files or text dragged in from outside show
        ' the no-drop cursor.
        If e.Data.GetDataPresent(GetType(ListViewItem)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub ToolboxListView_MouseClick(sender As Object, e As MouseEventArgs) Handles ToolboxListView.MouseClick
        Select Case e.Button
            Case MouseButtons.Left

        End Select
    End Sub

    Private Sub ToolboxListView_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ToolboxListView.MouseDoubleClick
        ' Insertion is triggered by a right-button double-click. The item's Tag string is the key
        ' used to look up the snippet.
        If e.Button = MouseButtons.Right AndAlso ToolboxListView.SelectedItems.Count > 0 Then
            Dim selectedItem As ListViewItem = ToolboxListView.SelectedItems(0)
            If selectedItem IsNot Nothing Then
                Dim ToolboxCode As String = ToolboxItems.GetCodeFromTag(selectedItem.Tag.ToString())

                If CurrentTB IsNot Nothing Then
                    ' Code is inserted only into an editor that has a language set. Assigning
                    ' SelectedText as selection plus snippet keeps the selected text and appends
                    ' the code after it; for example, selected "div" becomes "div" followed by the
                    ' snippet.
                    If CurrentTB.Language <> Language.None Then
                        'S.t.supported -> then writes code
                        CurrentTB.SelectedText = CurrentTB.SelectedText + ToolboxCode
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each of these three tool buttons only switches the bottom panel to its view.
    ''' </summary>
    Private Sub ToolActivitiesList_Click(sender As Object, e As EventArgs) Handles ToolActivitiesList.Click
        SetTaskListOnView()
    End Sub

    Private Sub ToolLogcat_Click(sender As Object, e As EventArgs) Handles ToolLogcat.Click
        SetLogcatOnView()
    End Sub

    Private Sub ToolErrorList_Click(sender As Object, e As EventArgs) Handles ToolErrorList.Click
        SetErrorListOnView()
    End Sub

    Private Function GetBasicLogText() As String
        ' Builds a prefix in the form "year-month-day hour:minute:second solutionName:". Parts are
        ' not zero-padded, so 9 minutes and 5 seconds appear as ":9:5".
        Return DateTime.Now.Year & "-" & DateTime.Now.Month & "-" & DateTime.Now.Day & " " & DateTime.Now.Hour & ":" & DateTime.Now.Minute & ":" & DateTime.Now.Second & " " & ProjectPaths.Paths.FileName & ":"
    End Function

End Class
