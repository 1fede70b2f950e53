' Applies the IDE's light or dark color theme to the main form, chosen by Settings.DarkTheme.
' SetTheme picks a ProfessionalColorTable (DarkColor or LightColor) and refreshes the explorer
' tree view icons. It then sets back and fore colors on the form, panels, menu items, context menu
' items, explorer tree, toolbox, tab control, document map and bottom strips from the matching
' CustomColors set. Next it passes the theme flag to the tab control, calls SetTabsTheme and
' UpdateListViewColors, and builds one StarlyCodeProfessionalRenderer from the chosen table that
' every tool strip and context menu shares. Both branches write the same properties, so calling it
' again after the setting changes replaces the earlier theme.
Imports MultiTabStrip
Imports StarlyCode_tools.StarlyProColorTable
Imports PrivoTix
Imports SettingsManager
Imports StarlyIDEtoolsNS
Imports StarlyIDEtoolsNS.Language
Imports StarlyCode_tools
Imports PrivoTix.Widgets

Partial Public Class StarlyCodeIDE
    Inherits Form

#Region "Theme and Language"

    'Set NorviVex IDE Color Theme
    Private Sub SetTheme()
        ' Choose Color Table to use, depending on theme
        Dim colors As ProfessionalColorTable

        ' The setting is read again inside the Try below. The color table chosen here matches the
        ' CustomColors branch taken there as long as Settings.DarkTheme does not change between
        ' the two reads.
        If Settings.DarkTheme Then
            colors = New DarkColor
        Else
            ' Any value other than True, including the default False, falls back to the light
            ' table.
            colors = New LightColor
        End If

        ' This call sits before and outside the Try, so an exception here would leave SetTheme
        ' before any color is changed or any renderer is assigned.
        Icons.SetTreeViewIcons(ExplorerTreeView)

        ' The renderer is only declared here. It is built after End Try from the table chosen
        ' above, so the menus still get a themed renderer even if a color assignment in the Try
        ' fails.
        Dim renderer As StarlyCodeProfessionalRenderer

        ' An exception from any assignment skips the rest of that branch. The steps after End Try
        ' still run: the tab theme, list view colors, renderers and button settings.
        Try
            ' Both branches set the same controls in the same order, differing only in the _dark_
            ' or _light_ color used. A control added to one branch must be added to the other, or
            ' switching themes leaves it with the previous theme's color.
            If Settings.DarkTheme Then

                ' --- DARK THEME ---
                Me.BackColor = CustomColors._dark_colorBackground

                ' MAIN PANEL
                PnlContainer.BackColor = CustomColors._dark_colorBackground

                ' MENUS
                MenuTop.BackColor = CustomColors._dark_colorBackground

                ' Each top menu item, nested ones included, gets its ForeColor set one by one. A
                ' new menu item needs a line here and a matching line in the light branch.
                FileMenu1.ForeColor = CustomColors._dark_colorText
                NewProjectMenu1.ForeColor = CustomColors._dark_colorText
                NewFileMenu1.ForeColor = CustomColors._dark_colorText
                NewSVGMenu1.ForeColor = CustomColors._dark_colorText
                OpenMenu1.ForeColor = CustomColors._dark_colorText
                OpenProjectMenu1.ForeColor = CustomColors._dark_colorText
                RecentProjectsMenu1.ForeColor = CustomColors._dark_colorText
                SaveMenu1.ForeColor = CustomColors._dark_colorText
                SaveAllMenu1.ForeColor = CustomColors._dark_colorText
                ExportMenu1.ForeColor = CustomColors._dark_colorText
                ExitMenu1.ForeColor = CustomColors._dark_colorText
                EditMenu1.ForeColor = CustomColors._dark_colorText
                GoToMenu1.ForeColor = CustomColors._dark_colorText
                FindMenu1.ForeColor = CustomColors._dark_colorText
                QuickSearchMenu1.ForeColor = CustomColors._dark_colorText
                QuickReplaceMenu1.ForeColor = CustomColors._dark_colorText
                UndoMenu1.ForeColor = CustomColors._dark_colorText
                RedoMenu1.ForeColor = CustomColors._dark_colorText
                CutMenu1.ForeColor = CustomColors._dark_colorText
                CopyMenu1.ForeColor = CustomColors._dark_colorText
                PasteMenu1.ForeColor = CustomColors._dark_colorText
                DeleteTextMenu1.ForeColor = CustomColors._dark_colorText
                SelectAllMenu1.ForeColor = CustomColors._dark_colorText
                ViewMenu1.ForeColor = CustomColors._dark_colorText
                ViewExplorerMenu1.ForeColor = CustomColors._dark_colorText
                ViewToolboxMenu1.ForeColor = CustomColors._dark_colorText
                ViewActivitiesMenu1.ForeColor = CustomColors._dark_colorText
                ViewLogcatMenu1.ForeColor = CustomColors._dark_colorText
                ViewErrorListMenu1.ForeColor = CustomColors._dark_colorText
                ViewTerminalMenu1.ForeColor = CustomColors._dark_colorText
                ProjectMenu1.ForeColor = CustomColors._dark_colorText
                AddResourceMenu1.ForeColor = CustomColors._dark_colorText
                AddFaviconMenu1.ForeColor = CustomColors._dark_colorText
                BuildMenu1.ForeColor = CustomColors._dark_colorText
                RunReleaseMenu1.ForeColor = CustomColors._dark_colorText
                UseWebServerMenu1.ForeColor = CustomColors._dark_colorText
                WebServerMenu1.ForeColor = CustomColors._dark_colorText
                RunLocalhostMenu1.ForeColor = CustomColors._dark_colorText
                ToolsMenu1.ForeColor = CustomColors._dark_colorText
                OptionsMenu1.ForeColor = CustomColors._dark_colorText
                LanguageMenu1.ForeColor = CustomColors._dark_colorText
                EnglishLangMenu1.ForeColor = CustomColors._dark_colorText
                ItalianLangMenu1.ForeColor = CustomColors._dark_colorText
                DarkThemeMenu1.ForeColor = CustomColors._dark_colorText
                SaveAutoMenu1.ForeColor = CustomColors._dark_colorText
                CodeValidatorMenu1.ForeColor = CustomColors._dark_colorText
                WindowMenu1.ForeColor = CustomColors._dark_colorText
                SaveLayMenu1.ForeColor = CustomColors._dark_colorText
                ApplyLayMenu1.ForeColor = CustomColors._dark_colorText
                ManageLaysMenu1.ForeColor = CustomColors._dark_colorText
                CloseAllTabsMenu1.ForeColor = CustomColors._dark_colorText
                HelpMenu1.ForeColor = CustomColors._dark_colorText
                WebsiteMenu1.ForeColor = CustomColors._dark_colorText
                PrivacyMenu1.ForeColor = CustomColors._dark_colorText
                SampleProjectsMenu1.ForeColor = CustomColors._dark_colorText
                ContributeMenu1.ForeColor = CustomColors._dark_colorText
                ' This is the last top menu item colored in the dark branch; its light counterpart
                ' is at the end of the light menu list.
                InfoMenu1.ForeColor = CustomColors._dark_colorText

                ' CONTEXT MENUS
                ContextEdit.BackColor = CustomColors._dark_colorContextMenu

                ' Items of the editor context menu take the text color while their container above
                ' takes the context menu background.
                UndoCtxEdit.ForeColor = CustomColors._dark_colorText
                RedoCtxEdit.ForeColor = CustomColors._dark_colorText
                CutCtxEdit.ForeColor = CustomColors._dark_colorText
                CopyCtxEdit.ForeColor = CustomColors._dark_colorText
                PasteCtxEdit.ForeColor = CustomColors._dark_colorText
                DeleteCtxEdit.ForeColor = CustomColors._dark_colorText
                SelectAllCtxEdit.ForeColor = CustomColors._dark_colorText
                ' The activity items share the dark text color with the plain edit commands above
                ' them.
                AddActivityCtxEdit.ForeColor = CustomColors._dark_colorText
                ActivityAddCtxEdit.ForeColor = CustomColors._dark_colorText
                ActivityChangeCtxEdit.ForeColor = CustomColors._dark_colorText
                ActivityDeleteCtxEdit.ForeColor = CustomColors._dark_colorText
                ActivityHackCtxEdit.ForeColor = CustomColors._dark_colorText
                ActivityImproveCtxEdit.ForeColor = CustomColors._dark_colorText
                ActivityUndoneCtxEdit.ForeColor = CustomColors._dark_colorText
                ActivityTodoCtxEdit.ForeColor = CustomColors._dark_colorText

                ' EXPLORER
                ContextExplorer.BackColor = CustomColors._dark_colorContextMenu

                ' Explorer context menu items; the menu itself was given the dark context menu
                ' background just before.
                OpenCtxExplorer.ForeColor = CustomColors._dark_colorText
                OpenInExplorerCtxExplorer.ForeColor = CustomColors._dark_colorText
                AddResCtxExplorer.ForeColor = CustomColors._dark_colorText
                NewFolderCtxExplorer.ForeColor = CustomColors._dark_colorText
                NewFileCtxExplorer.ForeColor = CustomColors._dark_colorText
                NewSVGCtxExplorer.ForeColor = CustomColors._dark_colorText
                RenameCtxExplorer.ForeColor = CustomColors._dark_colorText
                DeleteCtxExplorer.ForeColor = CustomColors._dark_colorText
                CopyPathCtxExplorer.ForeColor = CustomColors._dark_colorText
                CopyWebPathCtxExplorer.ForeColor = CustomColors._dark_colorText
                ExpandAllCtxExplorer.ForeColor = CustomColors._dark_colorText
                CollapseAllCtxExplorer.ForeColor = CustomColors._dark_colorText

                ' NOTIFY ICON
                ContextNotify.BackColor = CustomColors._dark_colorContextMenu

                ' The notify icon menu has three items, all given the dark text color.
                RunReleaseCtxNotify.ForeColor = CustomColors._dark_colorText
                WebServerCtxNotify.ForeColor = CustomColors._dark_colorText
                ExitCtxNotify.ForeColor = CustomColors._dark_colorText

                ' TABS
                ContextTabs.BackColor = CustomColors._dark_colorContextMenu

                ' The tabs context menu has a single item to color.
                CloseAllCtxTabs.ForeColor = CustomColors._dark_colorText

                ' SID PANELS
                PnlSidebar.BackColor = CustomColors._dark_colorBackground
                ' The active panel uses its own color, not the sidebar background, so it stays
                ' visually distinct from the sidebar around it.
                PnlActive.BackColor = CustomColors._dark_colorPnlActive

                ' The separator has its own color entry in CustomColors.
                PnlSeparator1.BackColor = CustomColors._dark_colorSeparator

                ' ADVANCED PANEL
                AdvPanelText.BackColor = CustomColors._dark_colorBackground
                ' Both back and fore color are set so the text stays readable against the dark
                ' background.
                AdvPanelText.ForeColor = CustomColors._dark_colorText

                ' EXPLORER
                Try
                    ' A nested Try guards the explorer tree. A failure here is swallowed without
                    ' any console output, and the rest of the dark branch continues.
                    If ExplorerTreeView IsNot Nothing Then
                        ExplorerTreeView.DarkTheme = Settings.DarkTheme
                        ' The tree, toolbox and document map use the second background color, so
                        ' they stand apart from the main background.
                        ExplorerTreeView.BackColor = CustomColors._dark_colorBackground2
                    End If
                Catch ex As Exception
                End Try

                ' TOOLBOX
                ToolboxListView.BackColor = CustomColors._dark_colorBackground2

                ' TABCONTROL
                TabControl1.BackColor = CustomColors._dark_colorBackground

                ' DOCKING WORKSPACE
                DocumentMap1.BackColor = CustomColors._dark_colorBackground2

                ' VARIOUS PARTS
                BottomStrip1.BackColor = CustomColors._dark_colorBackground
                ' The bottom menu gets the plain background here. Its renderer is replaced after
                ' End Try.
                MenuBottom.BackColor = CustomColors._dark_colorBackground

                ' ICON TEXT COLOR
                StatusBtStrip1.ForeColor = CustomColors._dark_colorText
                ' These two bottom strip items carry text, so they get the text color rather than
                ' a background.
                LineColumnBtStrip1.ForeColor = CustomColors._dark_colorText

            Else

                ' --- LIGHT THEME ---
                Me.BackColor = CustomColors._light_colorBackground

                ' MAIN PANEL
                PnlContainer.BackColor = CustomColors._light_colorBackground

                ' MENUS
                MenuTop.BackColor = CustomColors._light_colorBackground

                ' The light branch mirrors the dark menu list item for item, with the light text
                ' color.
                FileMenu1.ForeColor = CustomColors._light_colorText
                NewProjectMenu1.ForeColor = CustomColors._light_colorText
                NewFileMenu1.ForeColor = CustomColors._light_colorText
                NewSVGMenu1.ForeColor = CustomColors._light_colorText
                OpenMenu1.ForeColor = CustomColors._light_colorText
                OpenProjectMenu1.ForeColor = CustomColors._light_colorText
                RecentProjectsMenu1.ForeColor = CustomColors._light_colorText
                SaveMenu1.ForeColor = CustomColors._light_colorText
                SaveAllMenu1.ForeColor = CustomColors._light_colorText
                ExportMenu1.ForeColor = CustomColors._light_colorText
                ExitMenu1.ForeColor = CustomColors._light_colorText
                EditMenu1.ForeColor = CustomColors._light_colorText
                GoToMenu1.ForeColor = CustomColors._light_colorText
                FindMenu1.ForeColor = CustomColors._light_colorText
                QuickSearchMenu1.ForeColor = CustomColors._light_colorText
                QuickReplaceMenu1.ForeColor = CustomColors._light_colorText
                UndoMenu1.ForeColor = CustomColors._light_colorText
                RedoMenu1.ForeColor = CustomColors._light_colorText
                CutMenu1.ForeColor = CustomColors._light_colorText
                CopyMenu1.ForeColor = CustomColors._light_colorText
                PasteMenu1.ForeColor = CustomColors._light_colorText
                DeleteTextMenu1.ForeColor = CustomColors._light_colorText
                SelectAllMenu1.ForeColor = CustomColors._light_colorText
                ViewMenu1.ForeColor = CustomColors._light_colorText
                ViewExplorerMenu1.ForeColor = CustomColors._light_colorText
                ViewToolboxMenu1.ForeColor = CustomColors._light_colorText
                ViewActivitiesMenu1.ForeColor = CustomColors._light_colorText
                ViewLogcatMenu1.ForeColor = CustomColors._light_colorText
                ViewErrorListMenu1.ForeColor = CustomColors._light_colorText
                ViewTerminalMenu1.ForeColor = CustomColors._light_colorText
                ProjectMenu1.ForeColor = CustomColors._light_colorText
                AddResourceMenu1.ForeColor = CustomColors._light_colorText
                AddFaviconMenu1.ForeColor = CustomColors._light_colorText
                BuildMenu1.ForeColor = CustomColors._light_colorText
                RunReleaseMenu1.ForeColor = CustomColors._light_colorText
                UseWebServerMenu1.ForeColor = CustomColors._light_colorText
                WebServerMenu1.ForeColor = CustomColors._light_colorText
                RunLocalhostMenu1.ForeColor = CustomColors._light_colorText
                ToolsMenu1.ForeColor = CustomColors._light_colorText
                OptionsMenu1.ForeColor = CustomColors._light_colorText
                LanguageMenu1.ForeColor = CustomColors._light_colorText
                EnglishLangMenu1.ForeColor = CustomColors._light_colorText
                ItalianLangMenu1.ForeColor = CustomColors._light_colorText
                DarkThemeMenu1.ForeColor = CustomColors._light_colorText
                SaveAutoMenu1.ForeColor = CustomColors._light_colorText
                CodeValidatorMenu1.ForeColor = CustomColors._light_colorText
                WindowMenu1.ForeColor = CustomColors._light_colorText
                SaveLayMenu1.ForeColor = CustomColors._light_colorText
                ApplyLayMenu1.ForeColor = CustomColors._light_colorText
                ManageLaysMenu1.ForeColor = CustomColors._light_colorText
                CloseAllTabsMenu1.ForeColor = CustomColors._light_colorText
                HelpMenu1.ForeColor = CustomColors._light_colorText
                WebsiteMenu1.ForeColor = CustomColors._light_colorText
                PrivacyMenu1.ForeColor = CustomColors._light_colorText
                SampleProjectsMenu1.ForeColor = CustomColors._light_colorText
                ContributeMenu1.ForeColor = CustomColors._light_colorText
                ' This is the last top menu item in the light branch, matching the final item of
                ' the dark list.
                InfoMenu1.ForeColor = CustomColors._light_colorText

                ' CONTEXT MENUS
                ContextEdit.BackColor = CustomColors._light_colorContextMenu

                ' Editor context menu items in the light theme, in the same order as the dark
                ' branch.
                UndoCtxEdit.ForeColor = CustomColors._light_colorText
                RedoCtxEdit.ForeColor = CustomColors._light_colorText
                CutCtxEdit.ForeColor = CustomColors._light_colorText
                CopyCtxEdit.ForeColor = CustomColors._light_colorText
                PasteCtxEdit.ForeColor = CustomColors._light_colorText
                DeleteCtxEdit.ForeColor = CustomColors._light_colorText
                SelectAllCtxEdit.ForeColor = CustomColors._light_colorText
                AddActivityCtxEdit.ForeColor = CustomColors._light_colorText
                ActivityAddCtxEdit.ForeColor = CustomColors._light_colorText
                ActivityChangeCtxEdit.ForeColor = CustomColors._light_colorText
                ActivityDeleteCtxEdit.ForeColor = CustomColors._light_colorText
                ActivityHackCtxEdit.ForeColor = CustomColors._light_colorText
                ActivityImproveCtxEdit.ForeColor = CustomColors._light_colorText
                ActivityUndoneCtxEdit.ForeColor = CustomColors._light_colorText
                ActivityTodoCtxEdit.ForeColor = CustomColors._light_colorText

                ' EXPLORER
                ContextExplorer.BackColor = CustomColors._light_colorContextMenu

                ' Explorer context menu items get the light text color on the light context menu
                ' background set just above.
                OpenCtxExplorer.ForeColor = CustomColors._light_colorText
                OpenInExplorerCtxExplorer.ForeColor = CustomColors._light_colorText
                AddResCtxExplorer.ForeColor = CustomColors._light_colorText
                NewFolderCtxExplorer.ForeColor = CustomColors._light_colorText
                NewFileCtxExplorer.ForeColor = CustomColors._light_colorText
                NewSVGCtxExplorer.ForeColor = CustomColors._light_colorText
                RenameCtxExplorer.ForeColor = CustomColors._light_colorText
                DeleteCtxExplorer.ForeColor = CustomColors._light_colorText
                CopyPathCtxExplorer.ForeColor = CustomColors._light_colorText
                CopyWebPathCtxExplorer.ForeColor = CustomColors._light_colorText
                ExpandAllCtxExplorer.ForeColor = CustomColors._light_colorText
                CollapseAllCtxExplorer.ForeColor = CustomColors._light_colorText

                ' NOTIFY ICON
                ContextNotify.BackColor = CustomColors._light_colorContextMenu

                ' The notify icon menu items, matching the three set in the dark branch.
                RunReleaseCtxNotify.ForeColor = CustomColors._light_colorText
                WebServerCtxNotify.ForeColor = CustomColors._light_colorText
                ExitCtxNotify.ForeColor = CustomColors._light_colorText

                ' TABS
                ContextTabs.BackColor = CustomColors._light_colorContextMenu

                ' The single item of the tabs context menu.
                CloseAllCtxTabs.ForeColor = CustomColors._light_colorText

                ' INTERFACE
                ' SID PANELS
                PnlSidebar.BackColor = CustomColors._light_colorBackground
                ' The light active panel color keeps the active marker distinct from the light
                ' sidebar.
                PnlActive.BackColor = CustomColors._light_colorPnlActive

                ' The light separator color.
                PnlSeparator1.BackColor = CustomColors._light_colorSeparator

                ' ADVANCED PANEL
                AdvPanelText.BackColor = CustomColors._light_colorBackground
                ' The text color is paired with the light background so the advanced panel text
                ' stays readable.
                AdvPanelText.ForeColor = CustomColors._light_colorText

                ' EXPLORER
                Try
                    ' This is the same guarded block as in the dark branch. The flag passed below
                    ' is False here, and any exception is ignored silently.
                    If ExplorerTreeView IsNot Nothing Then
                        ExplorerTreeView.DarkTheme = Settings.DarkTheme
                        ' The light second background is shared by the tree, the toolbox and the
                        ' document map.
                        ExplorerTreeView.BackColor = CustomColors._light_colorBackground2
                    End If
                Catch ex As Exception
                End Try

                ' TOOLBOX
                ToolboxListView.BackColor = CustomColors._light_colorBackground2

                ' TABCONTROL
                TabControl1.BackColor = CustomColors._light_colorBackground

                ' DOCKING WORKSPACE
                DocumentMap1.BackColor = CustomColors._light_colorBackground2

                ' VARIOUS PARTS
                BottomStrip1.BackColor = CustomColors._light_colorBackground
                ' The bottom menu background is set here; its renderer is assigned after End Try
                ' like the others.
                MenuBottom.BackColor = CustomColors._light_colorBackground

                ' ICON TEXT COLOR
                StatusBtStrip1.ForeColor = CustomColors._light_colorText
                ' The bottom strip text items get the light text color.
                LineColumnBtStrip1.ForeColor = CustomColors._light_colorText

            End If

        Catch ex As Exception
            ' Only the message is written and the exception is not rethrown, so the method goes on
            ' to apply renderers with part of the colors possibly unchanged.
            Console.WriteLine(ex.Message)
        End Try

        'Change Tab Control Theme
        TabControl1.DarkTheme = Settings.DarkTheme
        ' This runs after TabControl1.DarkTheme has been set from the setting, so the tab control
        ' already holds the current flag when SetTabsTheme runs.
        SetTabsTheme()

        ' This call is outside the Try, so an exception from it propagates to the caller and stops
        ' the renderer assignments below.
        UpdateListViewColors()

        ' Assign our custom renderer
        renderer = New StarlyCodeProfessionalRenderer(colors, Settings.DarkTheme)

        ' Apply to top menu
        MenuTop.Renderer = renderer

        ' Apply to the bottom menu
        MenuBottom.Renderer = renderer

        ' Apply to other parts
        ContextEdit.Renderer = renderer
        ' The same renderer instance is shared by all the context menus, the log strip and the
        ' bottom strip, so they are drawn from the single color table chosen at the top.
        ContextExplorer.Renderer = renderer
        ContextNotify.Renderer = renderer
        ContextTabs.Renderer = renderer
        ToolStripLog.Renderer = renderer
        ' The bottom strip gets both its back color from the branch above and this shared
        ' renderer.
        BottomStrip1.Renderer = renderer

        ' Set the button background color to transparency
        BtnShowExplorer.FlatAppearance.MouseDownBackColor = Color.Transparent
        ' Hover and press backgrounds are made transparent in both themes, so these flat buttons
        ' show no color change when pointed at or clicked.
        BtnShowExplorer.FlatAppearance.MouseOverBackColor = Color.Transparent

        ' This is the same transparent hover and press setup for the toolbox button.
        BtnShowToolbox.FlatAppearance.MouseDownBackColor = Color.Transparent
        BtnShowToolbox.FlatAppearance.MouseOverBackColor = Color.Transparent

        ' The new project button gets the same treatment.
        BtnNewProject.FlatAppearance.MouseDownBackColor = Color.Transparent
        BtnNewProject.FlatAppearance.MouseOverBackColor = Color.Transparent

        ' The save button gets the same treatment.
        BtnSave.FlatAppearance.MouseDownBackColor = Color.Transparent
        BtnSave.FlatAppearance.MouseOverBackColor = Color.Transparent

        ' The save all button gets the same treatment.
        BtnSaveAll.FlatAppearance.MouseDownBackColor = Color.Transparent
        BtnSaveAll.FlatAppearance.MouseOverBackColor = Color.Transparent

        ' This is the last flat button handled. After it, the Logcat language is set to English
        ' whatever the theme.
        BtnSettings.FlatAppearance.MouseDownBackColor = Color.Transparent
        BtnSettings.FlatAppearance.MouseOverBackColor = Color.Transparent

        ' LOGCAT - ACTIVITIES - PROPERTY GRID
        Logcat.Language = StarlyIDEtoolsNS.Language.English
    End Sub

#End Region

End Class
