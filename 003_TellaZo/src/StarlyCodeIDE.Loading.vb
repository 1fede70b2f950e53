' Loads the IDE form's state. It applies the theme colours to open editor tabs, fills menus,
' dialogs and tooltips with localised texts, and restores the window layout and option checkmarks
' from SettingsManager.Settings. It also builds the toolbox list view and reopens the tabs
' recorded in the solution file. SettingsManager.Settings.DarkTheme is the shared switch behind
' the colours in SetTabsTheme, CreateToolboxItems and UpdateListViewColors. LoadToolboxItems must
' register the groups and images before it calls CreateToolboxItems, because items refer to both
' by key. LoadResources clears the open tabs and the IDE state before it reads the solution.
Imports System.IO
Imports System.Text.RegularExpressions
Imports MultiTabStrip
Imports PrivoTix
Imports PrivoTix.Manager.Project
Partial Public Class StarlyCodeIDE
    Inherits Form

    ''' <summary>
    ''' Recolours every open editor tab for the current theme. The tab items are first copied into a
    ''' separate list, so the coloring loop walks that list rather than TabControl1.Items itself.
    ''' Each tab's first child control is treated as its editor.
    ''' </summary>
    Private Sub SetTabsTheme()
        Try
            Dim tabs As New List(Of MTabStripItem)
            For Each tabstripitem As MTabStripItem In TabControl1.Items
                tabs.Add(tabstripitem)
            Next
            For Each tab As MTabStripItem In tabs
                ' TryCast yields Nothing when the first control is not a StarlyIDEtools, and an
                ' empty Controls collection throws; either way the Catch below ends the loop, so
                ' the remaining tabs keep their old colours.
                Dim editor As StarlyIDEtoolsNS.StarlyIDEtools = TryCast(tab.Controls(0), StarlyIDEtoolsNS.StarlyIDEtools)
                ' Each property gets its colour from getIDEColor, which receives the current
                ' DarkTheme flag and a colour key name. Switching the theme setting and calling
                ' this method again therefore repaints all eight editor colours together.
                editor.BackColor = Widgets.CustomColors.getIDEColor(SettingsManager.Settings.DarkTheme, "ide_backColor")
                editor.ForeColor = Widgets.CustomColors.getIDEColor(SettingsManager.Settings.DarkTheme, "ide_foreColor")
                editor.ChangedLineColor = Widgets.CustomColors.getIDEColor(SettingsManager.Settings.DarkTheme, "ide_edited_line_color")
                editor.CurrentLineColor = Widgets.CustomColors.getIDEColor(SettingsManager.Settings.DarkTheme, "ide_current_line_color")
                editor.IndentBackColor = Widgets.CustomColors.getIDEColor(SettingsManager.Settings.DarkTheme, "ide_indentBackColor")
                editor.LineNumberColor = Widgets.CustomColors.getIDEColor(SettingsManager.Settings.DarkTheme, "ide_line_number_color")
                editor.SelectionColor = Widgets.CustomColors.getIDEColor(SettingsManager.Settings.DarkTheme, "ide_selectionColor")
                editor.ServiceLinesColor = Widgets.CustomColors.getIDEColor(SettingsManager.Settings.DarkTheme, "ide_service_line_color")
            Next
        Catch ex As Exception
            ' A failure is only written to the console. Nothing is retried, and tabs already
            ' recoloured before the failure keep their new colours.
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the localised texts from AppResources onto the menu bar, the context menus, the file
    ''' dialogs, the tooltips and the list headers. Each value is read from the resources when this
    ''' runs, so the form shows whatever those properties return at that moment.
    ''' </summary>
    Private Sub TranslateForm()
        ' struttura per il file
        Me.FileMenu1.Text = My.Resources.AppResources.menu_file
        Me.NewProjectMenu1.Text = My.Resources.AppResources.menu1_newproject
        Me.NewFileMenu1.Text = My.Resources.AppResources.menu1_newfile
        ' ShortcutKeyDisplayString only changes the text shown beside the menu entry. The actual
        ' key binding comes from ShortcutKeys, which is not touched here.
        Me.NewFileMenu1.ShortcutKeyDisplayString = My.Resources.AppResources.shortcut_ctrl_shift_n_key
        Me.NewSVGMenu1.Text = My.Resources.AppResources.menu1_newsvg
        Me.OpenMenu1.Text = My.Resources.AppResources.menu1_open
        Me.OpenProjectMenu1.Text = My.Resources.AppResources.menu1_project
        Me.RecentProjectsMenu1.Text = My.Resources.AppResources.menu1_recent_projects
        Me.SaveMenu1.Text = My.Resources.AppResources.menu1_save
        Me.SaveAllMenu1.Text = My.Resources.AppResources.menu1_save_all
        Me.SaveAllMenu1.ShortcutKeyDisplayString = My.Resources.AppResources.shortcut_ctrl_shift_s_key
        Me.ExportMenu1.Text = My.Resources.AppResources.menu1_export
        Me.ExitMenu1.Text = My.Resources.AppResources.text_exit

        ' struttura per la modifica
        Me.EditMenu1.Text = My.Resources.AppResources.menu_edit
        Me.GoToMenu1.Text = My.Resources.AppResources.menu1_goto
        Me.FindMenu1.Text = My.Resources.AppResources.menu1_find
        Me.QuickSearchMenu1.Text = My.Resources.AppResources.menu1_quicksearch
        Me.QuickReplaceMenu1.Text = My.Resources.AppResources.menu1_quickreplace
        Me.UndoMenu1.Text = My.Resources.AppResources.menu1_undo
        Me.RedoMenu1.Text = My.Resources.AppResources.menu1_redo
        Me.RedoMenu1.ShortcutKeyDisplayString = My.Resources.AppResources.shortcut_ctrl_shift_z_key
        Me.CutMenu1.Text = My.Resources.AppResources.menu1_cut
        Me.CopyMenu1.Text = My.Resources.AppResources.menu1_copy
        Me.PasteMenu1.Text = My.Resources.AppResources.menu1_paste
        Me.DeleteTextMenu1.Text = My.Resources.AppResources.menu1_deletetext
        Me.DeleteTextMenu1.ShortcutKeyDisplayString = My.Resources.AppResources.shortcut_del_key
        Me.SelectAllMenu1.Text = My.Resources.AppResources.menu1_selectall

        ' struttura per la visualizzazione
        Me.ViewMenu1.Text = My.Resources.AppResources.menu_view
        Me.ViewExplorerMenu1.Text = My.Resources.AppResources.menu1_explorer
        Me.ViewExplorerMenu1.ShortcutKeyDisplayString = My.Resources.AppResources.shortcut_ctrl_shift_e_key
        Me.ViewToolboxMenu1.Text = My.Resources.AppResources.menu1_toolbox
        Me.ViewToolboxMenu1.ShortcutKeyDisplayString = My.Resources.AppResources.shortcut_ctrl_shift_t_key
        Me.ViewActivitiesMenu1.Text = My.Resources.AppResources.text_task_list
        Me.ViewLogcatMenu1.Text = My.Resources.AppResources.text_logcat
        Me.ViewErrorListMenu1.Text = My.Resources.AppResources.text_error_list
        Me.ViewTerminalMenu1.Text = My.Resources.AppResources.text_terminal

        ' struttura per il progetto
        Me.ProjectMenu1.Text = My.Resources.AppResources.menu_project
        Me.AddResourceMenu1.Text = My.Resources.AppResources.menu1_addresource
        Me.AddFaviconMenu1.Text = My.Resources.AppResources.menu1_add_favicon

        ' struttura per la build
        Me.BuildMenu1.Text = My.Resources.AppResources.menu_build
        Me.RunReleaseMenu1.Text = My.Resources.AppResources.text_run
        Me.UseWebServerMenu1.Text = My.Resources.AppResources.text_use_web_server
        Me.WebServerMenu1.Text = My.Resources.AppResources.text_configure_web_server
        Me.RunLocalhostMenu1.Text = My.Resources.AppResources.text_run_localhost

        ' struttura per gli strumenti
        Me.ToolsMenu1.Text = My.Resources.AppResources.menu_tools
        Me.OptionsMenu1.Text = My.Resources.AppResources.text_options
        Me.LanguageMenu1.Text = My.Resources.AppResources.text_language
        Me.DarkThemeMenu1.Text = My.Resources.AppResources.text_dark_theme
        Me.SaveAutoMenu1.Text = My.Resources.AppResources.text_auto_save
        Me.CodeValidatorMenu1.Text = My.Resources.AppResources.text_enable_code_validator

        ' struttura per le finestre
        Me.WindowMenu1.Text = My.Resources.AppResources.menu_window
        Me.SaveLayMenu1.Text = My.Resources.AppResources.menu1_save_lay
        Me.ApplyLayMenu1.Text = My.Resources.AppResources.menu1_apply_lay
        Me.ManageLaysMenu1.Text = My.Resources.AppResources.menu1_manage_lays
        Me.CloseAllTabsMenu1.Text = My.Resources.AppResources.menu1_close_all_tabs

        ' struttura aiuto
        Me.HelpMenu1.Text = My.Resources.AppResources.menu_help
        Me.WebsiteMenu1.Text = My.Resources.AppResources.menu1_website
        Me.PrivacyMenu1.Text = My.Resources.AppResources.menu1_privacy
        Me.SampleProjectsMenu1.Text = My.Resources.AppResources.menu1_sample_projects
        Me.ContributeMenu1.Text = My.Resources.AppResources.menu1_contribute

        ' info
        Me.InfoMenu1.Text = My.Resources.AppResources.menu1_about

        ' Menu contestuale Editor
        Me.UndoCtxEdit.Text = My.Resources.AppResources.menu1_undo
        Me.RedoCtxEdit.Text = My.Resources.AppResources.menu1_redo
        Me.RedoCtxEdit.ShortcutKeyDisplayString = My.Resources.AppResources.shortcut_ctrl_shift_z_key
        Me.CutCtxEdit.Text = My.Resources.AppResources.menu1_cut
        Me.CopyCtxEdit.Text = My.Resources.AppResources.menu1_copy
        Me.PasteCtxEdit.Text = My.Resources.AppResources.menu1_paste
        Me.DeleteCtxEdit.Text = My.Resources.AppResources.menu1_deletetext
        Me.DeleteCtxEdit.ShortcutKeyDisplayString = My.Resources.AppResources.shortcut_del_key
        Me.SelectAllCtxEdit.Text = My.Resources.AppResources.menu1_selectall
        Me.AddActivityCtxEdit.Text = My.Resources.AppResources.text_add_task

        ' Menu Contestuale Explorer
        Me.OpenCtxExplorer.Text = My.Resources.AppResources.text_open
        Me.OpenInExplorerCtxExplorer.Text = My.Resources.AppResources.text_open_in_explorer
        Me.AddResCtxExplorer.Text = My.Resources.AppResources.menu1_addresource
        Me.NewFolderCtxExplorer.Text = My.Resources.AppResources.menu1_newfolder
        Me.NewFileCtxExplorer.Text = My.Resources.AppResources.menu1_newfile
        Me.NewSVGCtxExplorer.Text = My.Resources.AppResources.menu1_newsvg
        Me.RenameCtxExplorer.Text = My.Resources.AppResources.text_rename
        Me.DeleteCtxExplorer.Text = My.Resources.AppResources.text_delete
        Me.DeleteCtxExplorer.ShortcutKeyDisplayString = My.Resources.AppResources.shortcut_del_key
        Me.CopyPathCtxExplorer.Text = My.Resources.AppResources.text_copy_path
        Me.CopyWebPathCtxExplorer.Text = My.Resources.AppResources.text_copy_web_path
        Me.ExpandAllCtxExplorer.Text = My.Resources.AppResources.text_expand_all
        Me.CollapseAllCtxExplorer.Text = My.Resources.AppResources.text_collapse_all

        ' Menu Contestuale Icona Notify
        Me.RunReleaseCtxNotify.Text = My.Resources.AppResources.text_run
        Me.WebServerCtxNotify.Text = My.Resources.AppResources.text_configure_web_server
        Me.ExitCtxNotify.Text = My.Resources.AppResources.text_exit

        ' Menu Contestuale Scheda
        Me.CloseAllCtxTabs.Text = My.Resources.AppResources.menu1_close_all_tabs

        ' Tooltip menu in basso
        Me.ToolActivitiesList.Text = My.Resources.AppResources.text_task_list
        Me.ToolLogcat.Text = My.Resources.AppResources.text_logcat
        Me.ToolErrorList.Text = My.Resources.AppResources.text_error_list

        ' FileDialog Aggiungi risorsa
        Me.AddResxDialog.Filter = My.Resources.AppResources.dialog_addresx_filter

        ' FileDialog Apri Progetto
        Me.OpenProjectDialog.Title = My.Resources.AppResources.dialog_openproject_title
        Me.OpenProjectDialog.Filter = My.Resources.AppResources.dialog_openproject_filter

        ' FileDialog Aggiungi Icona
        Me.AddIconDialog.Title = My.Resources.AppResources.dialog_addicon_title
        Me.AddIconDialog.Filter = My.Resources.AppResources.dialog_addicon_filter

        ' FolderBrowserDialog Esporta Progetto
        Me.ExportProjectDialog.Description = My.Resources.AppResources.dialog_export_project_description

        ' ToolTip barra strumenti
        Me.ToolTip1.SetToolTip(Me.BtnNewProject, My.Resources.AppResources.tooltip_new_project)
        Me.ToolTip1.SetToolTip(Me.BtnSave, My.Resources.AppResources.tooltip_save)
        Me.ToolTip1.SetToolTip(Me.BtnSaveAll, My.Resources.AppResources.tooltip_save_all)
        Me.ToolTip1.SetToolTip(Me.BtnSettings, My.Resources.AppResources.tooltip_manage)

        ' Lista attività e Logcat
        Me.ListActDescription.Text = My.Resources.AppResources.text_description
        Me.BtnClearLogcat.Text = My.Resources.AppResources.logcat_clear
        Me.BtnScrollLogcat.Text = My.Resources.AppResources.logcat_scroll

        ' Lista errori
        Me.ErrorListViewDescription.Text = My.Resources.AppResources.text_description
        Me.ErrorListViewLine.Text = My.Resources.AppResources.text_line
        Me.ErrorListViewPosition.Text = My.Resources.AppResources.text_position

        ' Toolbar in basso
        Me.LineColumnBtStrip1.ToolTipText = My.Resources.AppResources.menu1_goto

    End Sub

    ''' <summary>
    ''' Restores option checkmarks, window size and state, and panel visibility from the saved
    ''' settings. The order matters where later steps read sizes that earlier steps produced.
    ''' </summary>
    Private Sub LoadSettings()

        ' opzione salvataggio automatico
        Me.SaveAutoMenu1.Checked = SettingsManager.Settings.SaveAuto

        ' opzione tema scuro
        Me.DarkThemeMenu1.Checked = SettingsManager.Settings.DarkTheme

        'Opzione webserver
        Me.UseWebServerMenu1.Checked = SettingsManager.Settings.UseWebServer

        ' setta opzione lingua
        Dim LanguageSaved As String = SettingsManager.Settings.UserLanguage
        ' Any other saved value, including an empty one, falls through to English, so exactly one
        ' language entry ends up checked.
        If (LanguageSaved = "Italiano") Then
            Me.ItalianLangMenu1.Checked = True
            Me.EnglishLangMenu1.Checked = False
        Else
            Me.EnglishLangMenu1.Checked = True
            Me.ItalianLangMenu1.Checked = False
        End If

        ' setta larghezza esplora file
        Me.SplitContainer1.FixedPanel = FixedPanel.Panel1 ' base
        Me.SplitContainer2.FixedPanel = FixedPanel.Panel2 ' base

        ' setta larghezza/lunghezza ide
        Me.Size = New Size(SettingsManager.Settings.IdeLastWidth, SettingsManager.Settings.IdeLastHeight)
        Me.Location = New Point(0, 0)

        ' setta ide a schermo intero se impostato
        If (SettingsManager.Settings.IdeMaximized = True) Then
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.WindowState = FormWindowState.Normal
        End If


        ' per mostrare o no la barra del menu lungo
        Select Case SettingsManager.Settings.ViewLongMenu
            Case True
                ShowPnlLongMenu(0)
            Case False
                HidePnlLongMenu()
        End Select

        ' This runs after the long-menu branch above, so it uses the sidebar width left by
        ' ShowPnlLongMenu or HidePnlLongMenu. The explorer splitter cannot then be dragged
        ' narrower than the sidebar.
        Me.SplitContainer1.Panel1MinSize = Me.PnlSidebar.Width

        ' per mostrare o no la vista inferiore
        Select Case SettingsManager.Settings.ViewBottomView
            Case True
                ShowBottomView(0)
            Case False
                HideBottomView()
        End Select

        ' mostra l'icona
        Me.Notify1.Visible = True

    End Sub

    ''' <summary>
    ''' Rebuilds the toolbox from scratch. It clears the list, attaches a new 16x16 32-bit image
    ''' list, registers the three groups and adds the HTML items. In this method only the HTML group
    ''' receives items; the PHP and JS groups are registered but left empty.
    ''' </summary>
    Public Sub LoadToolboxItems()
        Me.ToolboxListView.Clear()
        Dim mytoolboximgList As New ImageList With {
            .ImageSize = New Size(16, 16),
            .ColorDepth = ColorDepth.Depth32Bit
        }

        ' Each image is stored under the same ToolboxItems key that CreateToolboxItems later
        ' assigns as ImageKey. If these keys go out of step, the item shows without an icon.
        mytoolboximgList.Images.Add(ToolboxItems.html_line_break, My.Resources.Acapo)
        mytoolboximgList.Images.Add(ToolboxItems.html_button, My.Resources.Bottone)
        mytoolboximgList.Images.Add(ToolboxItems.html_checkbox, My.Resources.ic_check_square)
        mytoolboximgList.Images.Add(ToolboxItems.html_favicon, My.Resources.ic_star_fill)
        mytoolboximgList.Images.Add(ToolboxItems.html_heading, My.Resources.ic_heading)
        mytoolboximgList.Images.Add(ToolboxItems.html_description_list, My.Resources.ic_list_nested)
        mytoolboximgList.Images.Add(ToolboxItems.html_ordered_list, My.Resources.ic_list_ol)
        mytoolboximgList.Images.Add(ToolboxItems.html_unordered_list, My.Resources.ic_list_ul)
        mytoolboximgList.Images.Add(ToolboxItems.html_radio, My.Resources.ic_radio)

        Me.ToolboxListView.SmallImageList = mytoolboximgList

        ' The group name and header are both the constant. CreateToolboxItems looks the group up
        ' by that name, so the groups must be added before any item is created.
        Me.ToolboxListView.Groups.Add(New ListViewGroup(ToolboxItems.group_html, ToolboxItems.group_html))
        Me.ToolboxListView.Groups.Add(New ListViewGroup(ToolboxItems.group_php, ToolboxItems.group_php))
        Me.ToolboxListView.Groups.Add(New ListViewGroup(ToolboxItems.group_js, ToolboxItems.group_js))

        ' Carica l'html
        CreateToolboxItems(My.Resources.AppResources.toolbox_line_break, ToolboxItems.html_line_break, ToolboxItems.group_html)
        CreateToolboxItems(My.Resources.AppResources.toolbox_button, ToolboxItems.html_button, ToolboxItems.group_html)
        CreateToolboxItems(My.Resources.AppResources.toolbox_checkbox, ToolboxItems.html_checkbox, ToolboxItems.group_html)
        CreateToolboxItems(My.Resources.AppResources.toolbox_favicon, ToolboxItems.html_favicon, ToolboxItems.group_html)
        CreateToolboxItems(My.Resources.AppResources.toolbox_heading, ToolboxItems.html_heading, ToolboxItems.group_html)
        CreateToolboxItems(My.Resources.AppResources.toolbox_description_list, ToolboxItems.html_description_list, ToolboxItems.group_html)
        CreateToolboxItems(My.Resources.AppResources.toolbox_ordered_list, ToolboxItems.html_ordered_list, ToolboxItems.group_html)
        CreateToolboxItems(My.Resources.AppResources.toolbox_unordered_list, ToolboxItems.html_unordered_list, ToolboxItems.group_html)
        CreateToolboxItems(My.Resources.AppResources.toolbox_radio, ToolboxItems.html_radio, ToolboxItems.group_html)

    End Sub

    ''' <summary>
    ''' Creates one toolbox entry. It colours the entry for the current theme, places it in the
    ''' named group, and stores the key in both ImageKey and Tag. Tag keeps the key, which, unlike
    ''' Text, does not change with the UI language.
    ''' </summary>
    Public Sub CreateToolboxItems(ByVal [text] As String, ByVal [key] As String, ByVal [group] As String)
        Dim mylistviewitem As New ListViewItem()
        Dim itemBackColor As Color
        Dim itemForeColor As Color
        ' This palette choice is duplicated in UpdateListViewColors. Both branches must stay the
        ' same, or new items and recoloured items will differ after a theme switch.
        If (SettingsManager.Settings.DarkTheme = True) Then
            itemBackColor = Widgets.CustomColors._dark_colorBackground2
            itemForeColor = Widgets.CustomColors._dark_colorText
        Else
            itemBackColor = Widgets.CustomColors._light_colorBackground2
            itemForeColor = Widgets.CustomColors._light_colorText
        End If

        mylistviewitem.BackColor = itemBackColor
        mylistviewitem.ForeColor = itemForeColor
        mylistviewitem.Group = Me.ToolboxListView.Groups(group)
        mylistviewitem.ImageKey = [key]
        mylistviewitem.Tag = [key]
        mylistviewitem.Text = [text]
        Me.ToolboxListView.Items.Add(mylistviewitem)
    End Sub

    ''' <summary>
    ''' Recolours the existing toolbox items in place, using the same dark or light palette as
    ''' CreateToolboxItems. Calling it after a theme change avoids rebuilding the whole list.
    ''' </summary>
    Public Sub UpdateListViewColors()
        Dim itemBackColor As Color
        Dim itemForeColor As Color
        If (SettingsManager.Settings.DarkTheme = True) Then
            itemBackColor = Widgets.CustomColors._dark_colorBackground2
            itemForeColor = Widgets.CustomColors._dark_colorText
        Else
            itemBackColor = Widgets.CustomColors._light_colorBackground2
            itemForeColor = Widgets.CustomColors._light_colorText
        End If
        For Each item As ListViewItem In Me.ToolboxListView.Items
            item.BackColor = itemBackColor
            item.ForeColor = itemForeColor
        Next
    End Sub

    ''' <summary>
    ''' Reopens a project. It closes the tabs and resets the IDE, extracts the tab entries from the
    ''' solution text, and opens a tab for each listed file that still exists. Entries that fail are
    ''' removed from the solution. It ends with a notification and a status message.
    ''' </summary>
    Public Sub LoadResources(ByVal FullPathToLoad As String)

        ' Chiude tutte le schede aperte
        CloseAllTabs()

        ' Resetta l'ide
        ResetIDE()

        ' legge il contenuto del file solution
        Dim ProjectData As String = File.ReadAllText(ProjectPaths.Paths.SolutionPath)

        ' qui caricherò tutti i files rinominati
        Dim FilesAdded As New List(Of String)

        ' imposto l'espressione regolare
        Dim TabRegex = New Regex("(tab:)\['{1}.+?'\]")

        ' cerco tutte le corrispondenze
        For Each found As Match In TabRegex.Matches(ProjectData)
            ' Stripping both markers leaves the stored path, so "tab:['index.html']" becomes
            ' "index.html". Duplicate entries are kept in the list at this stage.
            Dim FileName As String = found.Value.Replace("tab:['", String.Empty).Replace("']", String.Empty)
            Try
                FilesAdded.Add(FileName)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        Next

        ' apro le risorse aggiungendole all'explorer e ai tabs
        For Each tabPath In FilesAdded
            Try
                ' An entry that reduces to an empty string is skipped without being removed from
                ' the solution.
                If Not tabPath = String.Empty Then
                    ' Path.Combine ignores the project directory when tabPath is already a rooted
                    ' path, so absolute entries open as written.
                    Dim fullpath = Path.Combine(ProjectPaths.Paths.Directory, tabPath)
                    ' A file that no longer exists is turned into an exception on purpose. The
                    ' Catch then deletes its entry, so the solution is pruned of stale tabs. Any
                    ' failure while creating or filling the tab prunes the entry the same way.
                    If File.Exists(fullpath) Then
                        ' This check makes duplicate entries open only one tab. The second
                        ' occurrence is skipped rather than treated as an error.
                        If Not IsTabAlreadyOpened(fullpath) Then
                            ' The current sheet is set before CreateTab. The next lines then write
                            ' into CurrentTB, which is expected to be the editor of the tab just
                            ' created.
                            ProjectPaths.CurrentSheet.SetCurrentSheet(fullpath)
                            CreateTab(fullpath)
                            CurrentTB.Text = File.ReadAllText(fullpath)
                            ' The undo history is cleared after the file text is loaded, so undo
                            ' cannot revert the editor to an empty document.
                            CurrentTB.ClearUndo()
                            SetEditorLang()
                        End If

                    Else
                        Throw New Exception
                    End If
                End If
            Catch ex As Exception
                ' The raw tabPath is passed, not the combined full path, so the value matches the
                ' text as it was written in the solution.
                Manager.Project.Services.DeleteOpenedTabReferenceFromSolution(tabPath, True)
            End Try
        Next

        ' definisco la notifica
        Dim projectLoadedNotice As String = My.Resources.AppResources.notice_project_loaded_successfully.Replace("%solution_name%", ProjectPaths.Paths.FileName)
        CreateNotify(1000, My.Resources.AppResources.app_name, projectLoadedNotice, ToolTipIcon.None)

        ' definisco la scritta nella barra in basso
        Me.StatusBtStrip1.Text = projectLoadedNotice

        ' The tree is expanded only after every tab has been processed, so all project nodes are
        ' visible once loading finishes.
        ExplorerTreeView.ExpandAll()

    End Sub

    ''' <summary>
    ''' Sets the form caption to exactly the given text, with no prefix or suffix added.
    ''' </summary>
    Public Sub SetTitle(ByVal EditorTitle As String)
        Me.Text = EditorTitle
    End Sub

End Class
