Imports System.IO
Imports PrivoTix.Manager.Project
Imports SettingsManager
Imports StarlyIDEtoolsNS
Imports MultiTabStrip

Partial Public Class StarlyCodeIDE
    Inherits Form

    ''' <summary>
    ''' The long menu's width before it was hidden, given back when it shows again. 200 is the
    ''' designer's splitter distance.
    ''' </summary>
    Private longMenuWidth As Integer = 200

#Region "Tabs"

    ''' <summary>
    ''' Each tab's Tag holds its file's full path. Paths are compared with "/" read as "\", since
    ''' under Mono Path.Combine joins with "/" while tree paths carry "\".
    ''' </summary>
    Private Function FindTabIndex(fullPath As String) As Integer
        For i As Integer = 0 To TabControl1.Items.Count - 1
            If TabControl1.Items(i).Tag.ToString().Replace("/", "\") = fullPath.Replace("/", "\") Then Return i
        Next
        Return -1
    End Function

    Private Function IsTabAlreadyOpened(fullPath As String) As Boolean
        Return FindTabIndex(fullPath) >= 0
    End Function

    ''' <summary>
    ''' The full paths of the open tabs whose files lie inside folderPath, at any depth.
    ''' </summary>
    Private Function TabsOpenedBySpecificFolderPath(folderPath As String) As List(Of String)
        Dim tabsInFolder As New List(Of String)
        For i As Integer = 0 To TabControl1.Items.Count - 1
            Dim tabPath As String = TabControl1.Items(i).Tag.ToString()
            If tabPath.Replace("/", "\").StartsWith(folderPath.Replace("/", "\") & "\") Then tabsInFolder.Add(tabPath)
        Next
        Return tabsInFolder
    End Function

    ''' <summary>
    ''' The path as the explorer tree and the solution's tab entries write it: the full path
    ''' without the folder that holds the project. "C:\P\Site\index.html" gives "Site\index.html".
    ''' </summary>
    Private Function GetTreePath(fullPath As String) As String
        Return fullPath.Replace(ProjectPaths.Paths.Directory, String.Empty).Replace("/", "\").TrimStart("\"c, "/"c)
    End Function

    ''' <summary>
    ''' True when any open tab has unsaved changes.
    ''' </summary>
    Private Function TabsChanges() As Boolean
        Return TabControl1.Items.Any(Function(item) CType(item.Controls(0), StarlyIDEtools).IsChanged)
    End Function

    ''' <summary>
    ''' Writes the tab's text to its file and clears its unsaved state and " *" mark.
    ''' </summary>
    Private Sub SaveElement(tab As MTabStripItem)
        Try
            Dim tb As StarlyIDEtools = CType(tab.Controls(0), StarlyIDEtools)
            File.WriteAllText(tab.Tag.ToString(), tb.Text)
            tb.IsChanged = False
            tab.Title = tab.Title.Replace(" *", String.Empty)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
        End Try
    End Sub

    ''' <summary>
    ''' Asks about an unsaved tab, which is selected first so the user sees which one: 1 saves it,
    ''' 2 leaves it unsaved, 0 (Cancel) returns False so that it stays open. A saved tab is not
    ''' asked about.
    ''' </summary>
    Private Function AskSaveTab(item As MTabStripItem) As Boolean
        If Not CType(item.Controls(0), StarlyIDEtools).IsChanged Then Return True
        TabControl1.SelectedItem = item
        Select Case Services.SaveBeforeExit()
            Case 0
                Return False
            Case 1
                SaveElement(item)
        End Select
        Return True
    End Function

    ''' <summary>
    ''' The tab's × was clicked: the strip removes the tab unless this cancels. A closed tab
    ''' leaves the solution's opened-tabs list, so it does not reopen with the project.
    ''' </summary>
    Private Sub TabControl1_TabStripItemClosing(sender As Object, e As TabStripItemClosingEventArgs) Handles TabControl1.TabStripItemClosing
        If AskSaveTab(e.Item) Then
            Services.DeleteOpenedTabReferenceFromSolution(GetTreePath(e.Item.Tag.ToString()), True)
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub RemoveTabItem(item As MTabStripItem)
        TabControl1.RemoveTab(item)
        ' RemoveTab does not dispose, and a kept editor would still raise its delayed events.
        item.Dispose()
    End Sub

    ''' <summary>
    ''' Closes the tab of fullPath without asking (its file was deleted or renamed) and removes
    ''' its tab entry, treePath, from the solution.
    ''' </summary>
    Private Sub CloseTab(fullPath As String, treePath As String)
        RemoveTabItem(TabControl1.Items(FindTabIndex(fullPath)))
        Services.DeleteOpenedTabReferenceFromSolution(treePath, True)
    End Sub

    ''' <summary>
    ''' Closes every tab, asking about each unsaved one and stopping at the first Cancel (while
    ''' the IDE closes, OnFormClosing has already asked). The tab entries stay in the solution,
    ''' so LoadResources reopens them with the project.
    ''' </summary>
    Public Sub CloseAllTabs()
        For i As Integer = TabControl1.Items.Count - 1 To 0 Step -1
            Dim item As MTabStripItem = TabControl1.Items(i)
            If Not isIDEClosing AndAlso Not AskSaveTab(item) Then Exit Sub
            RemoveTabItem(item)
        Next
    End Sub

    ''' <summary>
    ''' Runs before the FormClosing handler. Each unsaved tab is asked about, and Cancel keeps the
    ''' IDE open with its tray icon and tabs as they were.
    ''' </summary>
    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        For i As Integer = 0 To TabControl1.Items.Count - 1
            If Not AskSaveTab(TabControl1.Items(i)) Then
                e.Cancel = True
                Exit Sub
            End If
        Next
        MyBase.OnFormClosing(e)
    End Sub

    ''' <summary>
    ''' Clears what the previous project left: the tabs still open (a Cancel in CloseAllTabs
    ''' leaves them) and the document map's editor. The tree is not touched, since callers fill
    ''' it before calling this.
    ''' </summary>
    Public Sub ResetIDE()
        While TabControl1.Items.Count > 0
            RemoveTabItem(TabControl1.Items(0))
        End While
        DocumentMap1.Target = Nothing
    End Sub

#End Region

#Region "Editor"

    ''' <summary>
    ''' Sets the current editor's language from the current sheet's (lower-case) extension. Any
    ''' other file is plain text.
    ''' </summary>
    Public Sub SetEditorLang()
        If CurrentTB Is Nothing Then Exit Sub
        Select Case ProjectPaths.CurrentSheet.Extension
            Case ".html", ".htm"
                CurrentTB.Language = Language.HTML
            Case ".css"
                CurrentTB.Language = Language.CSS
            Case ".js"
                CurrentTB.Language = Language.JS
            Case ".php"
                CurrentTB.Language = Language.PHP
            Case ".xml", ".svg"
                CurrentTB.Language = Language.XML
            Case ".cs"
                CurrentTB.Language = Language.CSHARP
            Case ".vb"
                CurrentTB.Language = Language.VB
            Case ".scres", ".scsln"
                CurrentTB.Language = Language.SCRES
            Case Else
                CurrentTB.Language = Language.Standard
        End Select
    End Sub

    ''' <summary>
    ''' The Edit menu's commands work only on a focused editor, so they follow its focus.
    ''' </summary>
    Private Sub SetEditControls(enabled As Boolean)
        UndoMenu1.Enabled = enabled
        RedoMenu1.Enabled = enabled
        CutMenu1.Enabled = enabled
        CopyMenu1.Enabled = enabled
        PasteMenu1.Enabled = enabled
        DeleteTextMenu1.Enabled = enabled
        SelectAllMenu1.Enabled = enabled
        GoToMenu1.Enabled = enabled
        QuickSearchMenu1.Enabled = enabled
        QuickReplaceMenu1.Enabled = enabled
    End Sub

    ''' <summary>
    ''' UpdateInterface_Tick keeps the " *" mark, the status bar and the task and error lists in
    ''' step with the text; a change only makes the hover note out of date.
    ''' </summary>
    Private Sub Editor_TextChanged(sender As Object, e As EventArgs)
        ToolTip1.Hide(CType(sender, StarlyIDEtools))
    End Sub

    ''' <summary>
    ''' Raised a second after the caret last moved, so auto-save waits for a pause in typing.
    ''' </summary>
    Private Sub Editor_SelectionChangedDelayed(sender As Object, e As EventArgs)
        Dim tb As StarlyIDEtools = CType(sender, StarlyIDEtools)
        If Settings.SaveAuto AndAlso tb.IsChanged Then SaveElement(CType(tb.Parent, MTabStripItem))
    End Sub

    Private Sub Editor_KeyDown(sender As Object, e As KeyEventArgs)
        ToolTip1.Hide(CType(sender, StarlyIDEtools))
    End Sub

    Private Sub Editor_MouseMove(sender As Object, e As MouseEventArgs)
        ToolTip1.Hide(CType(sender, StarlyIDEtools))
    End Sub

    ''' <summary>
    ''' The mouse rests on the editor: the error list's entries for the line under it show as a
    ''' note. Lines without errors show nothing.
    ''' </summary>
    Private Sub Editor_ToolTipNeeded(sender As Object, e As EventArgs)
        Dim tb As StarlyIDEtools = CType(sender, StarlyIDEtools)
        Dim point As Point = tb.PointToClient(MousePosition)
        Dim line As String = (tb.GetLineFromCharIndex(tb.GetCharIndexFromPosition(point)) + 1).ToString()
        Dim notes = From item As ListViewItem In ErrorListView.Items Where item.SubItems(1).Text = line Select item.Text
        If notes.Any() Then ToolTip1.Show(String.Join(Environment.NewLine, notes), tb, point.X, point.Y + tb.Font.Height)
    End Sub

    ''' <summary>
    ''' Toolbox items are dragged as their ListViewItem (ToolboxListView_MouseDown).
    ''' </summary>
    Private Sub Editor_DragEnter(sender As Object, e As DragEventArgs)
        e.Effect = If(e.Data.GetDataPresent(GetType(ListViewItem)), DragDropEffects.Copy, DragDropEffects.None)
    End Sub

    ''' <summary>
    ''' Writes the dropped toolbox item's code after the selection, as a right double-click on
    ''' the item does.
    ''' </summary>
    Private Sub Editor_DragDrop(sender As Object, e As DragEventArgs)
        Dim tb As StarlyIDEtools = CType(sender, StarlyIDEtools)
        Dim item As ListViewItem = CType(e.Data.GetData(GetType(ListViewItem)), ListViewItem)
        If tb.Language <> Language.None Then tb.SelectedText &= ToolboxItems.GetCodeFromTag(item.Tag.ToString())
    End Sub

#End Region

#Region "Views"

    ''' <summary>
    ''' Shows the long menu with the explorer (0) or the toolbox (1), and marks that sidebar
    ''' button as active (ButtonActive 1 or 2) with PnlActive beside it and its dark icon.
    ''' </summary>
    Private Sub ShowPnlLongMenu(index As Integer)
        PnlLongMenu.Visible = True
        ExplorerTreeView.Visible = (index = 0)
        ToolboxListView.Visible = (index = 1)
        ViewExplorerMenu1.Checked = (index = 0)
        ViewToolboxMenu1.Checked = (index = 1)

        ButtonActive = index + 1
        BtnShowExplorer.Image = If(index = 0, My.Resources.img_explore_black, My.Resources.img_explore)
        BtnShowToolbox.Image = If(index = 1, My.Resources.img_additems_black, My.Resources.img_additems)
        If index = 0 Then SetBtnShowExplorerToActiveState() Else SetBtnShowToolboxToActiveState()
        PnlActive.Visible = True

        If SplitContainer1.SplitterDistance <= PnlSidebar.Width Then SplitContainer1.SplitterDistance = longMenuWidth
    End Sub

    ''' <summary>
    ''' Hides the long menu, leaving only the sidebar, with no button active.
    ''' </summary>
    Private Sub HidePnlLongMenu()
        PnlLongMenu.Visible = False
        ViewExplorerMenu1.Checked = False
        ViewToolboxMenu1.Checked = False

        ButtonActive = 0
        BtnShowExplorer.Image = My.Resources.img_explore
        BtnShowToolbox.Image = My.Resources.img_additems
        PnlActive.Visible = False

        If SplitContainer1.SplitterDistance > PnlSidebar.Width Then longMenuWidth = SplitContainer1.SplitterDistance
        SplitContainer1.SplitterDistance = PnlSidebar.Width
    End Sub

    ''' <summary>
    ''' Opens the bottom view on the task list (0), the logcat (1) or the error list (2), and
    ''' checks the matching View menu item.
    ''' </summary>
    Private Sub ShowBottomView(index As Integer)
        SplitContainer2.Panel2Collapsed = False
        ListActivities.Visible = (index = 0)
        PnlLog.Visible = (index = 1)
        ErrorListView.Visible = (index = 2)
        ViewActivitiesMenu1.Checked = (index = 0)
        ViewLogcatMenu1.Checked = (index = 1)
        ViewErrorListMenu1.Checked = (index = 2)
    End Sub

    Private Sub HideBottomView()
        SplitContainer2.Panel2Collapsed = True
        ViewActivitiesMenu1.Checked = False
        ViewLogcatMenu1.Checked = False
        ViewErrorListMenu1.Checked = False
    End Sub

    Private Sub SetTaskListOnView()
        ShowBottomView(0)
    End Sub

    Private Sub SetLogcatOnView()
        ShowBottomView(1)
    End Sub

    Private Sub SetErrorListOnView()
        ShowBottomView(2)
    End Sub

#End Region

#Region "Tray icon and menus"

    Private Sub CreateNotify(timeout As Integer, title As String, text As String, icon As ToolTipIcon)
        Notify1.ShowBalloonTip(timeout, title, text, icon)
    End Sub

    Private Sub Notify1_MouseClick(sender As Object, e As MouseEventArgs) Handles Notify1.MouseClick
        If e.Button <> MouseButtons.Left Then Exit Sub
        If WindowState = FormWindowState.Minimized Then WindowState = FormWindowState.Normal
        Activate()
    End Sub

    Private Sub NewProjectMenu1_Click(sender As Object, e As EventArgs) Handles NewProjectMenu1.Click, BtnNewProject.Click
        CreateNewProject()
    End Sub

    ''' <summary>
    ''' The new file goes beside the selected node, or into the project's root when nothing is
    ''' selected.
    ''' </summary>
    Private Sub NewFileMenu1_Click(sender As Object, e As EventArgs) Handles NewFileMenu1.Click, NewFileCtxExplorer.Click
        Dim node As TreeNode = If(ExplorerTreeView.SelectedNode, ExplorerTreeView.Nodes(0))
        addTempFile(node.FullPath, node, node.Parent)
    End Sub

#End Region

End Class

''' <summary>
''' What CreateTab keeps in each editor's Tag. Nothing reads anything from it, so it has no
''' members.
''' </summary>
Public Class RtbInfo
End Class
