' Drives the form's menu and sidebar: switching the UI language, saving and restoring window
' layouts, opening web links, and toggling the side panel between the explorer tree and the
' toolbox. A layout is saved by filling a text template with the current panel visibility and
' splitter positions and passing it to SettingsManager. The apply submenu is rebuilt each time it
' opens, and each item's Tag holds its position in the list. A click looks up the stored text by
' that position and hands it to applyLayMenu, which parses it and applies it. The explorer and
' toolbox buttons share PnlLongMenu (index 0 is explorer, 1 is toolbox), and ButtonActive stops
' hover from swapping the image of the active button.
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports StarlyCode_tools
Imports PrivoTix
Imports PrivoTix.Widgets

Partial Public Class StarlyCodeIDE
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The UI culture is written to both the "ui_culture" and "culture" settings, and the language
    ''' goes to "user_language". The settings are written before SetSettingsInVariables is called so
    ''' that the reload picks them up.
    ''' </summary>
    Private Sub SetCulture(UserUiCult As String, UserLan As String)
        SettingsManager.Settings.SetSettingValue("ui_culture", UserUiCult)
        SettingsManager.Settings.SetSettingValue("user_language", UserLan)
        SettingsManager.Settings.SetSettingValue("culture", UserUiCult)
        SettingsManager.Settings.SetSettingsInVariables()
        My.Application.ChangeUICulture(UserUiCult)
        ' ChangeUICulture changes the running application. DefaultThreadCurrentUICulture also
        ' gives threads created afterwards the same culture.
        CultureInfo.DefaultThreadCurrentUICulture = My.Application.UICulture
        MsgBox(My.Resources.AppResources.notice_lang_changes, MsgBoxStyle.Exclamation, My.Resources.AppResources.app_name)
    End Sub

    Private Sub SaveLayMenu1_Click(sender As Object, e As EventArgs) Handles SaveLayMenu1.Click
        Try
            Dim range As String = SettingsManager.Settings.GetIDEOptionsRange()
            Dim newLayName As String = SettingsManager.Settings.CheckSavedLayName("SavedLay", range, 1)
            ' The template Resx\SavedLay.scres in the application folder is filled in: %value1%
            ' gets PnlLongMenu.Visible, %value2% gets SplitContainer2.Panel2Collapsed, %value3%
            ' gets ListActivities.Visible, %value4% gets SplitContainer1's distance and %value5%
            ' gets SplitContainer2's distance. Booleans are written as "True" or "False", which
            ' Convert.ToBoolean reads back in applyLayMenu.
            Dim lay As String = IO.File.ReadAllText(My.Application.Info.DirectoryPath + "\Resx\SavedLay.scres").Replace("%lay_name%", newLayName).Replace("%value1%", PnlLongMenu.Visible.ToString()).Replace("%value2%", SplitContainer2.Panel2Collapsed.ToString()).Replace("%value3%", ListActivities.Visible.ToString()).Replace("%value4%", SplitContainer1.SplitterDistance.ToString()).Replace("%value5%", SplitContainer2.SplitterDistance.ToString())
            SettingsManager.Settings.AddNewSavedWindowLay(lay)
        Catch ex As Exception
            ' A missing template or a settings error ends here, before AddNewSavedWindowLay runs,
            ' so nothing is stored.
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
        End Try
    End Sub

    ''' <summary>
    ''' The list is cleared and refilled on every opening, so layouts saved or removed since the
    ''' last opening show up.
    ''' </summary>
    Private Sub ApplyLayMenu1_DropDownOpening(sender As Object, e As EventArgs) Handles ApplyLayMenu1.DropDownOpening
        Dim lays As List(Of String) = SettingsManager.Settings.GetAllSavedWindowLays()
        ApplyLayMenu1.DropDownItems.Clear()
        For Each l As String In lays
            Dim lay = ApplyLayMenu1.DropDownItems.Add(l)
            lay.BackColor = CustomColors.getIDEColor(SettingsManager.Settings.DarkTheme, "menu_strip_item_backColor")
            lay.ForeColor = CustomColors.getIDEColor(SettingsManager.Settings.DarkTheme, "menu_strip_item_foreColor")
            ' Tag is set after Add, so Count is the item's 1-based position: the third layout gets
            ' 3. applyWindowLayItem_Click uses this number as the id for GetSavedWindowLayOptions.
            lay.Tag = ApplyLayMenu1.DropDownItems.Count()
            AddHandler lay.Click, AddressOf applyWindowLayItem_Click
        Next
    End Sub

    ''' <summary>
    ''' Errors from parsing the Tag, from a missing layout (Nothing) and from applyLayMenu's parsing
    ''' are all caught below and shown with the error_applying_saved_lay prefix.
    ''' </summary>
    Public Sub applyWindowLayItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim WindowLayId As Integer = Integer.Parse(DirectCast(sender, ToolStripItem).Tag.ToString())
            Dim LayOptions As String = SettingsManager.Settings.GetSavedWindowLayOptions(WindowLayId)
            If LayOptions IsNot Nothing Then
                applyLayMenu(LayOptions)
            Else
                Throw New Exception(My.Resources.AppResources.error_msg_options_not_found)
            End If
        Catch ex As Exception
            MsgBox(My.Resources.AppResources.error_applying_saved_lay + " " + ex.Message, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
        End Try
    End Sub

    ''' <summary>
    ''' All five keys are parsed before any control is touched, so text that is missing a key or has
    ''' a bad value throws and leaves the layout unchanged.
    ''' </summary>
    Public Sub applyLayMenu(savedLayText As String)
        Dim layoutLongMenu As Boolean
        Dim bottom_collapsed As Boolean
        Dim showActivities As Boolean
        Dim splitterDistance2 As Integer
        Dim splitterDistance1 As Integer
        ' Each key is matched as ".key = value;" with at most one space on each side of "=". This
        ' pattern strips the ".key = " part and the Replace drops the ";". For example,
        ' ".layout_splitter1_distance = 250;" becomes "250;" and then "250".
        Dim pattern As String = "\.(.+?) ?= ?"
        ' IgnoreCase lets the key appear in any case. The value is read lazily up to the first
        ' ";". If a key appears more than once, only the first match is used.
        Dim reg1 As Regex = New Regex("\.(layout_view_longmenu) ?= ?(.+?);", RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)
        Dim matchCollection1 As MatchCollection = reg1.Matches(savedLayText)
        If matchCollection1.Count > 0 Then
            Dim value As String = Regex.Replace(matchCollection1(0).Value, pattern, String.Empty).Replace(";", String.Empty)
            ' Convert.ToBoolean accepts "True" or "False" in any case. Any other text throws a
            ' FormatException.
            layoutLongMenu = Convert.ToBoolean(value)
        Else
            Throw New Exception(My.Resources.AppResources.error_msg_source_code_alterated)
        End If
        Dim reg2 As Regex = New Regex("\.(layout_bottom_view_collapsed) ?= ?(.+?);", RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)
        Dim matchCollection2 As MatchCollection = reg2.Matches(savedLayText)
        If matchCollection2.Count > 0 Then
            Dim value2 As String = Regex.Replace(matchCollection2(0).Value, pattern, String.Empty).Replace(";", String.Empty)
            bottom_collapsed = Convert.ToBoolean(value2)
        Else
            Throw New Exception(My.Resources.AppResources.error_msg_source_code_alterated)
        End If
        Dim reg3 As Regex = New Regex("\.(layout_is_showed_pnl_activities) ?= ?(.+?);", RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)
        Dim matchCollection3 As MatchCollection = reg3.Matches(savedLayText)
        If matchCollection3.Count > 0 Then
            Dim value3 As String = Regex.Replace(matchCollection3(0).Value, pattern, String.Empty).Replace(";", String.Empty)
            showActivities = Convert.ToBoolean(value3)
        Else
            Throw New Exception(My.Resources.AppResources.error_msg_source_code_alterated)
        End If
        Dim reg4 As Regex = New Regex("\.(layout_splitter2_distance) ?= ?(.+?);", RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)
        Dim matchCollection4 As MatchCollection = reg4.Matches(savedLayText)
        If matchCollection4.Count > 0 Then
            Dim value4 As String = Regex.Replace(matchCollection4(0).Value, pattern, String.Empty).Replace(";", String.Empty)
            ' Integer.Parse throws on text that is not a whole number, such as "250px".
            splitterDistance2 = Integer.Parse(value4)
        Else
            Throw New Exception(My.Resources.AppResources.error_msg_source_code_alterated)
        End If
        Dim reg5 As Regex = New Regex("\.(layout_splitter1_distance) ?= ?(.+?);", RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)
        Dim matchCollection5 As MatchCollection = reg5.Matches(savedLayText)
        If matchCollection5.Count > 0 Then
            Dim value5 As String = Regex.Replace(matchCollection5(0).Value, pattern, String.Empty).Replace(";", String.Empty)
            splitterDistance1 = Integer.Parse(value5)
        Else
            Throw New Exception(My.Resources.AppResources.error_msg_source_code_alterated)
        End If
        ' Panel visibility is applied before the splitter distances, so the saved distances are
        ' set last, on top of whatever the show and hide calls leave.
        If layoutLongMenu = True Then ShowPnlLongMenu(0) Else HidePnlLongMenu()
        ' showActivities only matters when the bottom view is not collapsed: True selects index 0
        ' and False selects index 1.
        If bottom_collapsed = True Then HideBottomView() Else ShowBottomView(If(showActivities = True, 0, 1))
        ' The value under layout_splitter2_distance goes to SplitContainer1, and the one under
        ' layout_splitter1_distance goes to SplitContainer2.
        SplitContainer1.SplitterDistance = splitterDistance2
        SplitContainer2.SplitterDistance = splitterDistance1
    End Sub

    Private Sub ManageLaysMenu1_Click(sender As Object, e As EventArgs) Handles ManageLaysMenu1.Click
        ' The layout manager opens as a modal dialog, so the form waits until it closes.
        Dim f As New ManageWinLays
        f.ShowDialog()
    End Sub

    Private Sub WebsiteMenu1_Click(sender As Object, e As EventArgs) Handles WebsiteMenu1.Click
        ' UseShellExecute is set so the link is handed to the shell's default handler instead of
        ' being started as an executable.
        Dim psi As New ProcessStartInfo With {.FileName = My.Resources.AppResources.link_norvivex, .UseShellExecute = True}
        ShellStart.Start(psi)
    End Sub

    Private Sub PrivacyMenu1_Click(sender As Object, e As EventArgs) Handles PrivacyMenu1.Click
        Dim psi As New ProcessStartInfo With {.FileName = My.Resources.AppResources.link_privacy, .UseShellExecute = True}
        ShellStart.Start(psi)
    End Sub

    Private Sub SampleProjectsMenu1_Click(sender As Object, e As EventArgs) Handles SampleProjectsMenu1.Click
        Dim psi As New ProcessStartInfo With {.FileName = My.Resources.AppResources.link_sample_projects, .UseShellExecute = True}
        ShellStart.Start(psi)
    End Sub

    Private Sub ContributeMenu1_Click(sender As Object, e As EventArgs) Handles ContributeMenu1.Click
        Dim psi As New ProcessStartInfo With {.FileName = My.Resources.AppResources.link_paypal, .UseShellExecute = True}
        ShellStart.Start(psi)
    End Sub

    Private Sub InfoMenu1_Click(sender As Object, e As EventArgs) Handles InfoMenu1.Click
        ' About is shown by making it visible, not as a modal dialog.
        About.Visible = True
    End Sub

    'Buttons away from menu
    Private Sub BtnShowExplorer_Click(sender As Object, e As EventArgs) Handles BtnShowExplorer.Click
        ' Explorer button cases: if the panel is open on the explorer, it closes; if it is open on
        ' the toolbox, it switches to the explorer; if it is closed, it opens on the explorer.
        If PnlLongMenu.Visible Then
            If ExplorerTreeView.Visible Then HidePnlLongMenu() Else ShowPnlLongMenu(0)
        Else
            ShowPnlLongMenu(0)
        End If
        ' The toolbox list is hidden afterwards in every case, so it cannot stay visible alongside
        ' the explorer.
        ToolboxListView.Visible = False
    End Sub

    ''' <summary>
    ''' PnlActive is moved to the left edge beside the button and given the button's height, marking
    ''' it as the active one.
    ''' </summary>
    Private Sub SetBtnShowExplorerToActiveState()
        PnlActive.Top = BtnShowExplorer.Top
        PnlActive.Left = 0
        PnlActive.Height = BtnShowExplorer.Height
    End Sub

    Private Sub BtnShowExplorer_MouseHover(sender As Object, e As EventArgs) Handles BtnShowExplorer.MouseHover
        ' While ButtonActive is 1, hovering and leaving do not change the explorer button's image.
        If ButtonActive = 1 Then Exit Sub
        BtnShowExplorer.Image = My.Resources.img_explore_black
    End Sub

    Private Sub BtnShowExplorer_MouseLeave(sender As Object, e As EventArgs) Handles BtnShowExplorer.MouseLeave
        If ButtonActive = 1 Then Exit Sub
        BtnShowExplorer.Image = My.Resources.img_explore
    End Sub

    ''' <summary>
    ''' Same three cases as the explorer button, with index 1 and the toolbox list. If the panel is
    ''' already showing the toolbox, it closes.
    ''' </summary>
    Private Sub BtnShowToolbox_Click(sender As Object, e As EventArgs) Handles BtnShowToolbox.Click
        If PnlLongMenu.Visible Then
            If ToolboxListView.Visible Then HidePnlLongMenu() Else ShowPnlLongMenu(1)
        Else
            ShowPnlLongMenu(1)
        End If
        ExplorerTreeView.Visible = False
    End Sub

    Private Sub SetBtnShowToolboxToActiveState()
        PnlActive.Top = BtnShowToolbox.Top
        PnlActive.Left = 0
        PnlActive.Height = BtnShowToolbox.Height
    End Sub

    Private Sub BtnShowToolbox_MouseHover(sender As Object, e As EventArgs) Handles BtnShowToolbox.MouseHover
        ' While ButtonActive is 2, hovering and leaving do not change the toolbox button's image.
        If ButtonActive = 2 Then Exit Sub
        BtnShowToolbox.Image = My.Resources.img_additems_black
    End Sub

    Private Sub BtnShowToolbox_MouseLeave(sender As Object, e As EventArgs) Handles BtnShowToolbox.MouseLeave
        If ButtonActive = 2 Then Exit Sub
        BtnShowToolbox.Image = My.Resources.img_additems
    End Sub

    ''' <summary>
    ''' The toolbar buttons swap to a black image on hover and back to the normal image on leave,
    ''' with no active-state check.
    ''' </summary>
    Private Sub BtnNewProject_MouseHover(sender As Object, e As EventArgs) Handles BtnNewProject.MouseHover
        BtnNewProject.Image = My.Resources.img_new_black
    End Sub

    Private Sub BtnNewProject_MouseLeave(sender As Object, e As EventArgs) Handles BtnNewProject.MouseLeave
        BtnNewProject.Image = My.Resources.img_new
    End Sub

    Private Sub BtnSave_MouseHover(sender As Object, e As EventArgs) Handles BtnSave.MouseHover
        BtnSave.Image = My.Resources.img_save_black
    End Sub

    Private Sub BtnSave_MouseLeave(sender As Object, e As EventArgs) Handles BtnSave.MouseLeave
        BtnSave.Image = My.Resources.img_save
    End Sub

    Private Sub BtnSaveAll_MouseHover(sender As Object, e As EventArgs) Handles BtnSaveAll.MouseHover
        BtnSaveAll.Image = My.Resources.img_save_all_black
    End Sub

    Private Sub BtnSaveAll_MouseLeave(sender As Object, e As EventArgs) Handles BtnSaveAll.MouseLeave
        BtnSaveAll.Image = My.Resources.img_save_all
    End Sub

    Private Sub BtnSettings_MouseClick(sender As Object, e As MouseEventArgs) Handles BtnSettings.MouseClick
        ' Only a left click opens ContextNotify, placed at the cursor's screen position.
        If e.Button = MouseButtons.Left Then ContextNotify.Show(Cursor.Position.X, Cursor.Position.Y)
    End Sub

    Private Sub BtnSettings_MouseHover(sender As Object, e As EventArgs) Handles BtnSettings.MouseHover
        BtnSettings.Image = My.Resources.img_settings_black
    End Sub

    Private Sub BtnSettings_MouseLeave(sender As Object, e As EventArgs) Handles BtnSettings.MouseLeave
        BtnSettings.Image = My.Resources.img_settings
    End Sub

    Private Sub AdvancedPanel1_Click(sender As Object, e As EventArgs) Handles AdvancedPanel1.Click, AdvPanelText.Click
        ' Clicking the header panel or its text expands every node, but only while the explorer
        ' tree is visible.
        If ExplorerTreeView.Visible Then ExplorerTreeView.ExpandAll()
    End Sub

    Private Sub ExplorerTreeView_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles ExplorerTreeView.NodeMouseClick
        ' A right click does not select a node by default in a TreeView, so the clicked node is
        ' selected explicitly.
        If e.Button = MouseButtons.Right Then
            ' Select the node under the mouse pointer
            ExplorerTreeView.SelectedNode = e.Node
        End If
    End Sub

    ''' <summary>
    ''' A click on empty space in the tree clears the selection.
    ''' </summary>
    Private Sub ExplorerTreeView_MouseDown(sender As Object, e As MouseEventArgs) Handles ExplorerTreeView.MouseDown
        ' Check if the mouse is over a valid node
        If ExplorerTreeView.HitTest(e.X, e.Y).Node Is Nothing Then
            ' Deselect all nodes
            ExplorerTreeView.SelectedNode = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The header reads "EXPLORER" when the tree becomes visible. Hiding the tree leaves the header
    ''' text unchanged.
    ''' </summary>
    Private Sub ExplorerTreeView_VisibleChanged(sender As Object, e As EventArgs) Handles ExplorerTreeView.VisibleChanged
        If ExplorerTreeView.Visible Then
            AdvPanelText.Text = "EXPLORER"
        End If
    End Sub
End Class
