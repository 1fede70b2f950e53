' Start screen shown before any project is open: on load it styles the menus, fills label texts
' from the app resources, centres the header controls in SplitContainer1.Panel2 and lists recent
' project paths read from Settings. A project is opened either through the file dialog or from the
' recent list (double-click, Enter or the context menu), and both routes end in OpenProject.
' OpenProject hands the path to Services and ProjectPaths and, if ProjectPaths reports the project
' complete, shows StarlyCodeIDE and closes this form. Recent entries are kept both in ListBox1 and
' in the settings file, so each removal touches both. The list is owner-drawn and shows a tooltip
' for the item under the pointer.
Imports System.ComponentModel
Imports PrivoTix
Imports SettingsManager
Imports PrivoTix.Manager.Project
Imports StarlyCode_tools.StarlyProColorTable
Imports StarLib

Public Class StartPage

    ''' <summary>
    ''' LoadFailed, isFromLastProjectRef and failedMsg are set from outside before the form loads;
    ''' Load shows failedMsg only when LoadFailed is True and isFromLastProjectRef is False.
    ''' </summary>
    Public LoadFailed As Boolean = False
    Public isFromLastProjectRef As Boolean
    Public failedMsg As String

    'Handler per elementi personalizzati
    Private hoverIndex As Integer = -1

    ''' <summary>
    ''' The order matters: the texts are translated before SetPosition, so centring uses the widths
    ''' of the translated labels.
    ''' </summary>
    Private Sub StartPage_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Imposta interfaccia sul tema predefinito
        SetTheme()

        'Traduce form in lingua installata
        TranslateForm()

        'Centra elementi del form
        SetPosition()

        'Carica progetti recenti
        LoadRecentProjects()

        'Stampa messaggio di errore
        If LoadFailed AndAlso isFromLastProjectRef = False Then
            MsgBox(failedMsg, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
        End If

    End Sub

    Private Sub StartPage_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        SetPosition()
    End Sub

    ''' <summary>
    ''' One renderer instance is shared by the main menu and the recent-list context menu, so both
    ''' get the same colours.
    ''' </summary>
    Private Sub SetTheme()

        'Assegna tema installato all'app
        Dim CurrentTheme = New ToolStripProfessionalRenderer(New LightColor())
        MenuStrip1.Renderer = CurrentTheme
        ContextMenuStrip1.Renderer = CurrentTheme

    End Sub

    Private Sub TranslateForm()

        'Traduce il form
        Text = My.Resources.AppResources.startpage_title
        AboutToolStripMenuItem.Text = My.Resources.AppResources.text_about
        LblNewProject.Text = My.Resources.AppResources.startpage_lbl_new
        LblOpenProject.Text = My.Resources.AppResources.startpage_lbl_open
        LblConfigure.Text = My.Resources.AppResources.text_configure_web_server
        LblRecents.Text = My.Resources.AppResources.text_recent_projects
        LblCopyright.Text = My.Resources.AppResources.copyright

    End Sub

    ''' <summary>
    ''' Each control is centred as (panel width - control width) / 2. The "/" gives a Double that is
    ''' rounded on assignment to Left, e.g. panel 500 and width 121 give 189.5, stored as 190. Also
    ''' runs on every resize.
    ''' </summary>
    Private Sub SetPosition()

        'Posiziona gli elementi del form
        ImgLogo.Left = (SplitContainer1.Panel2.Width - ImgLogo.Width) / 2
        LblTitle.Left = (SplitContainer1.Panel2.Width - LblTitle.Width) / 2
        LblSubTitle.Left = (SplitContainer1.Panel2.Width - LblSubTitle.Width) / 2
        ' The version text is set before its Left is computed, so the centring below uses the
        ' label's width after the text changes.
        LblVersion.Text = $"Version {My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString + "." + My.Application.Info.Version.Build.ToString}"
        LblVersion.Left = (SplitContainer1.Panel2.Width - LblVersion.Width) / 2
        PnlContainer.Left = (SplitContainer1.Panel2.Width - PnlContainer.Width) / 2

    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch on each call, so calling it again after Settings changes
    ''' leaves no stale or duplicate rows. Blank or whitespace-only entries from Settings are
    ''' skipped.
    ''' </summary>
    Private Sub LoadRecentProjects()

        Dim Elements As List(Of String) = Settings.GetAllRecentProjects()

        ListBox1.Items.Clear()

        For Each item In Elements
            If Not String.IsNullOrWhiteSpace(item) Then
                ListBox1.Items.Add(item)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Each label and its icon share one handler pair, so hovering either one highlights the label
    ''' text, and leaving either one resets it to black.
    ''' </summary>
    Private Sub LblNewProject_MouseHover(sender As Object, e As EventArgs) Handles LblNewProject.MouseHover, IconNew.MouseHover
        LblNewProject.ForeColor = Color.FromArgb(41, 86, 166)
    End Sub

    Private Sub LblNewProject_MouseLeave(sender As Object, e As EventArgs) Handles LblNewProject.MouseLeave, IconNew.MouseLeave
        LblNewProject.ForeColor = Color.Black
    End Sub

    Private Sub LblOpenProject_MouseHover(sender As Object, e As EventArgs) Handles LblOpenProject.MouseHover, IconOpen.MouseHover
        LblOpenProject.ForeColor = Color.FromArgb(41, 86, 166)
    End Sub

    Private Sub LblOpenProject_MouseLeave(sender As Object, e As EventArgs) Handles LblOpenProject.MouseLeave, IconOpen.MouseLeave
        LblOpenProject.ForeColor = Color.Black
    End Sub

    Private Sub LblConfigure_MouseHover(sender As Object, e As EventArgs) Handles LblConfigure.MouseHover, IconConfigure.MouseHover
        LblConfigure.ForeColor = Color.FromArgb(41, 86, 166)
    End Sub

    Private Sub LblConfigure_MouseLeave(sender As Object, e As EventArgs) Handles LblConfigure.MouseLeave, IconConfigure.MouseLeave
        LblConfigure.ForeColor = Color.Black
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        About.Visible = True
    End Sub

    ''' <summary>
    ''' FirstStart is set before NewProject is made visible so that form can tell it was opened from
    ''' here, then this form closes.
    ''' </summary>
    Private Sub LblNewProject_Click(sender As Object, e As EventArgs) Handles LblNewProject.Click, IconNew.Click
        NewProject.FirstStart = True
        NewProject.Visible = True
        Me.Close()
    End Sub

    Private Sub LblOpenProject_Click(sender As Object, e As EventArgs) Handles LblOpenProject.Click, IconOpen.Click

        ' A path only reaches OpenProject when the dialog returns OK. isFromList is False, so a
        ' failure shows an error box instead of offering to delete a list entry.
        If OpenProjectDialog.ShowDialog = DialogResult.OK Then
            OpenProject(OpenProjectDialog.FileName, False, 0)
        End If

    End Sub

    ''' <summary>
    ''' index is the ListBox1 position of sPath and is used only when a failed list entry is
    ''' removed. SearchSolution receives the full file path, while SetPath receives its folder.
    ''' </summary>
    Private Sub OpenProject(sPath As String, isFromList As Boolean, index As Integer)

        Try

            'Estrae il percorso della cartella del progetto
            Dim path As String = System.IO.Path.GetDirectoryName(sPath)

            'Cerca la soluzione
            Services.SearchSolution(sPath, StarlyCodeIDE.ExplorerTreeView)

            'Imposta il percorso del progetto
            ProjectPaths.Paths.SetPath(path, False)

            'Verifica se ci sono tutti i percorsi
            If ProjectPaths.isProjectOk = True Then

                'Se vero, carica progetto
                Settings.UpdateRecentProjects(sPath)
                LoadRecentProjects()
                StarlyCodeIDE.StatusBtStrip1.Text = "Ready"
                ' The window title is built from the project's FileName followed by a fixed
                ' suffix.
                StarlyCodeIDE.SetTitle(ProjectPaths.Paths.FileName + " - NorviVex Studio")
                StarlyCodeIDE.Visible = True
                StarlyCodeIDE.SetEditorLang()
                ' The recent list is updated and reloaded before the IDE is shown and this form
                ' closes.
                Me.Close()
            Else

                'Se falso, mostra errore
                Throw New Exception(My.Resources.AppResources.error_project_info)
            End If

        Catch ex As Exception
            ' Any exception in the block above ends up here, including the one thrown when
            ' isProjectOk is False. Only list entries get the Yes/No prompt to remove the broken
            ' reference.
            If isFromList = True Then
                Dim answer = MsgBox(ex.Message + Environment.NewLine + Environment.NewLine + My.Resources.AppResources.error_ask_delete_ref, vbYesNo, My.Resources.AppResources.app_name)
                If answer = vbYes Then
                    DeleteRecentProjectReferenceFromList(sPath, index)
                End If
            Else
                MsgBox(ex.Message, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
            End If
        End Try

    End Sub

    Private Sub LblConfigure_Click(sender As Object, e As EventArgs) Handles LblConfigure.Click, IconConfigure.Click
        Dim TmpSetupPath As New SetupPath
        TmpSetupPath.ShowDialog()
    End Sub

    Private Sub OpenMenuItem_Click(sender As Object, e As EventArgs) Handles OpenMenuItem.Click, ListBox1.DoubleClick
        GetPathFromList()
    End Sub

    ''' <summary>
    ''' OpenProject handles its own errors. Any other exception raised here is ignored, and nothing
    ''' happens when no item is selected.
    ''' </summary>
    Private Sub GetPathFromList()
        Try

            If Not ListBox1.SelectedItem Is Nothing Then
                Dim sPath = ListBox1.SelectedItem.ToString
                Dim index = ListBox1.SelectedIndex
                OpenProject(sPath, True, index)
            End If

        Catch
        End Try
    End Sub

    Private Sub DeleteMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteMenuItem.Click

        If Not ListBox1.SelectedItem Is Nothing Then
            DeleteRecentProjectReferenceFromList(ListBox1.SelectedItem.ToString, ListBox1.SelectedIndex)
        End If

    End Sub

    Private Sub DeleteAllMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteAllMenuItem.Click

        Try
            ListBox1.Items.Clear()
            Settings.DeleteAllRecentProjectsFromSettingsFile()
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' The row is removed before the settings entry. If RemoveAt throws (for example, index -1),
    ''' the settings file is left unchanged and the error is discarded.
    ''' </summary>
    Private Sub DeleteRecentProjectReferenceFromList(path As String, index As Integer)

        Try
            ListBox1.Items.RemoveAt(index)
            Settings.DeleteRecentProjectFromSettingsFile(path)
        Catch
        End Try

    End Sub

    Private Sub CopyPathMenuItem_Click(sender As Object, e As EventArgs) Handles CopyPathMenuItem.Click

        Try
            If Not ListBox1.SelectedItem Is Nothing Then
                Clipboard.SetText(ListBox1.SelectedItem.ToString)
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Open, Delete and Copy path need a selected row. Delete all needs at least one row, whatever
    ''' is selected.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip1.Opening
        If Not ListBox1.SelectedItem Is Nothing Then
            OpenMenuItem.Enabled = True
            DeleteMenuItem.Enabled = True
            CopyPathMenuItem.Enabled = True
        Else
            OpenMenuItem.Enabled = False
            DeleteMenuItem.Enabled = False
            CopyPathMenuItem.Enabled = False
        End If
        If ListBox1.Items.Count > 0 Then
            DeleteAllMenuItem.Enabled = True
        Else
            DeleteAllMenuItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' IndexFromPoint returns -1 outside any item, so clicking empty space clears the selection. A
    ''' right-click selects the row under the pointer, so context menu actions apply to it. On empty
    ''' space it sets SelectedIndex to -1, which disables the row actions in Opening.
    ''' </summary>
    Private Sub ListBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseDown

        Dim loc As New Point(e.X, e.Y)
        If ListBox1.IndexFromPoint(loc) <= -1 Then ListBox1.SelectedItems.Clear()
        If e.Button = MouseButtons.Right Then ListBox1.SelectedIndex = ListBox1.IndexFromPoint(e.X, e.Y)

    End Sub

    Private Sub ListBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListBox1.KeyDown

        If e.KeyValue = Keys.Enter Then
            GetPathFromList()
        End If

    End Sub

    ''' <summary>
    ''' e.Index is -1 when the list has no items. The range check then skips the custom painting but
    ''' still draws the default background and focus rectangle.
    ''' </summary>
    Private Sub ListBox1_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles ListBox1.DrawItem

        e.DrawBackground()

        Dim isSelected As Boolean = (e.State And DrawItemState.Selected) = DrawItemState.Selected
        Dim index As Integer = e.Index

        If index >= 0 AndAlso index < ListBox1.Items.Count Then
            Dim g As Graphics = e.Graphics
            Dim sourceBrush As New SolidBrush(If(isSelected, Color.FromArgb(255, 51, 153, 255), Color.White))

            ' Draw the background of the ListBox control for each item.
            g.FillRectangle(sourceBrush, e.Bounds)
            ' Draw the current item text based on the current Font 
            ' and the custom brush settings.
            Dim text As String = ListBox1.Items(index).ToString()

            Dim fontBrush = New SolidBrush(If(isSelected, Color.White, Color.Gray))

            ' The text is drawn at the item rectangle's top-left corner with no padding.
            g.DrawString(text, e.Font, fontBrush, ListBox1.GetItemRectangle(index).Location)

            'Dispose dei pennelli
            sourceBrush.Dispose()
            fontBrush.Dispose()

        End If

        e.DrawFocusRectangle()

    End Sub

    ''' <summary>
    ''' hoverIndex remembers the last row the tooltip was set for, so the tooltip is reset only when
    ''' the pointer moves to another row. Over empty space index is -1 and Items(-1) throws, so the
    ''' catch leaves hoverIndex and the tooltip unchanged.
    ''' </summary>
    Private Sub ListBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseMove

        Try
            Dim index As Integer = ListBox1.IndexFromPoint(e.Location)
            Dim cellText As String = ListBox1.Items(index).ToString
            ' For "D:\Work\Demo\Demo.scsln", GetFileName gives "Demo.scsln" and removing ".scsln"
            ' leaves "Demo". The tooltip then reads "Demo: D:\Work\Demo\Demo.scsln".
            Dim projectName = System.IO.Path.GetFileName(cellText).Replace(".scsln", String.Empty)

            'Visualizza Tooltip
            If hoverIndex <> index Then
                hoverIndex = index
                If hoverIndex > -1 Then
                    ' The tooltip is switched off and on around SetToolTip so the new text appears
                    ' while the pointer stays over the list.
                    ToolTip1.Active = False
                    ToolTip1.SetToolTip(ListBox1, projectName + ": " + cellText)
                    ToolTip1.Active = True
                End If
            End If

        Catch
        End Try

    End Sub

End Class
