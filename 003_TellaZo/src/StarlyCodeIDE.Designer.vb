Imports MultiTabStrip
Imports System.Windows.Forms
Imports StarlyCode_tools

Partial Class StarlyCodeIDE
    Inherits Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StarlyCodeIDE))
        Me.MenuTop = New System.Windows.Forms.MenuStrip()
        Me.FileMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewProjectMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewFileMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewSVGMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenProjectMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecentProjectsMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAllMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoToMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FindMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickSearchMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickReplaceMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.UndoMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTextMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewExplorerMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolboxMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ViewActivitiesMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewLogcatMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewErrorListMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ViewTerminalMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProjectMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddResourceMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddFaviconMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuildMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunReleaseMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunLocalhostMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.UseWebServerMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebServerMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LanguageMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglishLangMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItalianLangMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DarkThemeMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAutoMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CodeValidatorMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveLayMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApplyLayMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManageLaysMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseAllTabsMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebsiteMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrivacyMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SampleProjectsMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContributeMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.InfoMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UndoCtxEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoCtxEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutCtxEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyCtxEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteCtxEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteCtxEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllCtxEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddActivityCtxEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivityAddCtxEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivityChangeCtxEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivityDeleteCtxEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivityHackCtxEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivityImproveCtxEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivityUndoneCtxEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivityTodoCtxEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportProjectDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.AddResxDialog = New System.Windows.Forms.OpenFileDialog()
        Me.IntSenseIMGList = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextExplorer = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenCtxExplorer = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenInExplorerCtxExplorer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddResCtxExplorer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewFolderCtxExplorer = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewFileCtxExplorer = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewSVGCtxExplorer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.RenameCtxExplorer = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteCtxExplorer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyPathCtxExplorer = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyWebPathCtxExplorer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExpandAllCtxExplorer = New System.Windows.Forms.ToolStripMenuItem()
        Me.CollapseAllCtxExplorer = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.PnlLongMenu = New System.Windows.Forms.Panel()
        Me.ExplorerTreeView = New StarlyCode_tools.AdvancedTreeView()
        Me.ToolboxListView = New System.Windows.Forms.ListView()
        Me.AdvancedPanel1 = New StarLib.AdvancedPanel()
        Me.AdvPanelText = New System.Windows.Forms.Label()
        Me.PnlSidebar = New System.Windows.Forms.Panel()
        Me.BtnSaveAll = New StarLib.StarFlatButton()
        Me.PnlActive = New System.Windows.Forms.Panel()
        Me.BtnSave = New StarLib.StarFlatButton()
        Me.BtnNewProject = New StarLib.StarFlatButton()
        Me.PnlSeparator1 = New System.Windows.Forms.Panel()
        Me.BtnSettings = New StarLib.StarFlatButton()
        Me.ContextNotify = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RunReleaseCtxNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.WebServerCtxNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitCtxNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnShowToolbox = New StarLib.StarFlatButton()
        Me.BtnShowExplorer = New StarLib.StarFlatButton()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New MultiTabStrip.MTabStrip()
        Me.ContextTabs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CloseAllCtxTabs = New System.Windows.Forms.ToolStripMenuItem()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.DocumentMap1 = New StarlyIDEtoolsNS.DocumentMap()
        Me.PnlBottomView = New System.Windows.Forms.Panel()
        Me.PnlBottomLongMenu = New System.Windows.Forms.Panel()
        Me.ErrorListView = New System.Windows.Forms.ListView()
        Me.ErrorListViewDescription = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ErrorListViewLine = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ErrorListViewPosition = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PnlLog = New System.Windows.Forms.Panel()
        Me.Logcat = New StarlyIDEtoolsNS.StarlyIDEtools()
        Me.ToolStripLog = New System.Windows.Forms.ToolStrip()
        Me.BtnClearLogcat = New System.Windows.Forms.ToolStripButton()
        Me.BtnScrollLogcat = New System.Windows.Forms.ToolStripButton()
        Me.ListActivities = New System.Windows.Forms.ListView()
        Me.ListActDescription = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListActID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PnlBottomShortMenu = New System.Windows.Forms.Panel()
        Me.MenuBottom = New System.Windows.Forms.MenuStrip()
        Me.ToolActivitiesList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolLogcat = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolErrorList = New System.Windows.Forms.ToolStripMenuItem()
        Me.PnlMenuStrip = New System.Windows.Forms.Panel()
        Me.PnlContainer = New System.Windows.Forms.Panel()
        Me.BottomStrip1 = New System.Windows.Forms.ToolStrip()
        Me.StatusBtStrip1 = New System.Windows.Forms.ToolStripLabel()
        Me.ProgressBarBtStrip1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.LineColumnBtStrip1 = New System.Windows.Forms.ToolStripLabel()
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Notify1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.AddIconDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveSheet = New System.Windows.Forms.SaveFileDialog()
        Me.UpdateInterface = New System.Windows.Forms.Timer(Me.components)
        Me.OpenProjectDialog = New System.Windows.Forms.OpenFileDialog()
        Me.TimerExportProject = New System.Windows.Forms.Timer(Me.components)
        Me.MenuTop.SuspendLayout()
        Me.ContextEdit.SuspendLayout()
        Me.ContextExplorer.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.PnlLongMenu.SuspendLayout()
        Me.AdvancedPanel1.SuspendLayout()
        Me.PnlSidebar.SuspendLayout()
        Me.ContextNotify.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextTabs.SuspendLayout()
        Me.PnlBottomView.SuspendLayout()
        Me.PnlBottomLongMenu.SuspendLayout()
        Me.PnlLog.SuspendLayout()
        CType(Me.Logcat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripLog.SuspendLayout()
        Me.PnlBottomShortMenu.SuspendLayout()
        Me.MenuBottom.SuspendLayout()
        Me.PnlMenuStrip.SuspendLayout()
        Me.PnlContainer.SuspendLayout()
        Me.BottomStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuTop
        '
        Me.MenuTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MenuTop.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.MenuTop.GripMargin = New System.Windows.Forms.Padding(2)
        Me.MenuTop.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu1, Me.EditMenu1, Me.ViewMenu1, Me.ProjectMenu1, Me.BuildMenu1, Me.ToolsMenu1, Me.WindowMenu1, Me.HelpMenu1})
        Me.MenuTop.Location = New System.Drawing.Point(0, 0)
        Me.MenuTop.Name = "MenuTop"
        Me.MenuTop.Padding = New System.Windows.Forms.Padding(1, 2, 0, 2)
        Me.MenuTop.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuTop.Size = New System.Drawing.Size(1022, 34)
        Me.MenuTop.TabIndex = 0
        Me.MenuTop.Text = "MenuStrip1"
        '
        'FileMenu1
        '
        Me.FileMenu1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewProjectMenu1, Me.NewFileMenu1, Me.NewSVGMenu1, Me.ToolStripSeparator11, Me.OpenMenu1, Me.ToolStripSeparator12, Me.SaveMenu1, Me.SaveAllMenu1, Me.ToolStripSeparator2, Me.ExportMenu1, Me.ToolStripSeparator3, Me.ExitMenu1})
        Me.FileMenu1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.FileMenu1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FileMenu1.Name = "FileMenu1"
        Me.FileMenu1.Size = New System.Drawing.Size(44, 30)
        Me.FileMenu1.Text = "File"
        '
        'NewProjectMenu1
        '
        Me.NewProjectMenu1.BackColor = System.Drawing.SystemColors.Control
        Me.NewProjectMenu1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.NewProjectMenu1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NewProjectMenu1.Name = "NewProjectMenu1"
        Me.NewProjectMenu1.ShortcutKeyDisplayString = "Ctrl+N"
        Me.NewProjectMenu1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewProjectMenu1.Size = New System.Drawing.Size(241, 26)
        Me.NewProjectMenu1.Text = "New Project"
        '
        'NewFileMenu1
        '
        Me.NewFileMenu1.BackColor = System.Drawing.SystemColors.Control
        Me.NewFileMenu1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.NewFileMenu1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NewFileMenu1.Name = "NewFileMenu1"
        Me.NewFileMenu1.ShortcutKeyDisplayString = "Ctrl+Shift+N"
        Me.NewFileMenu1.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewFileMenu1.Size = New System.Drawing.Size(241, 26)
        Me.NewFileMenu1.Text = "New File"
        '
        'NewSVGMenu1
        '
        Me.NewSVGMenu1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.NewSVGMenu1.Name = "NewSVGMenu1"
        Me.NewSVGMenu1.Size = New System.Drawing.Size(241, 26)
        Me.NewSVGMenu1.Text = "New SVG Image"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.BackColor = System.Drawing.Color.White
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(238, 6)
        '
        'OpenMenu1
        '
        Me.OpenMenu1.BackColor = System.Drawing.SystemColors.Control
        Me.OpenMenu1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenProjectMenu1, Me.RecentProjectsMenu1})
        Me.OpenMenu1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.OpenMenu1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpenMenu1.Name = "OpenMenu1"
        Me.OpenMenu1.Size = New System.Drawing.Size(241, 26)
        Me.OpenMenu1.Text = "Open"
        '
        'OpenProjectMenu1
        '
        Me.OpenProjectMenu1.Name = "OpenProjectMenu1"
        Me.OpenProjectMenu1.ShortcutKeyDisplayString = "Ctrl+O"
        Me.OpenProjectMenu1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenProjectMenu1.Size = New System.Drawing.Size(200, 26)
        Me.OpenProjectMenu1.Text = "Project..."
        '
        'RecentProjectsMenu1
        '
        ' Mono opens a drop-down, raising DropDownOpening that fills it, only when it has an item.
        Me.RecentProjectsMenu1.DropDownItems.Add(String.Empty)
        Me.RecentProjectsMenu1.Name = "RecentProjectsMenu1"
        Me.RecentProjectsMenu1.Size = New System.Drawing.Size(200, 26)
        Me.RecentProjectsMenu1.Text = "Recent Projects"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(238, 6)
        '
        'SaveMenu1
        '
        Me.SaveMenu1.BackColor = System.Drawing.SystemColors.Control
        Me.SaveMenu1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.SaveMenu1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveMenu1.Name = "SaveMenu1"
        Me.SaveMenu1.ShortcutKeyDisplayString = "Ctrl+S"
        Me.SaveMenu1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveMenu1.Size = New System.Drawing.Size(241, 26)
        Me.SaveMenu1.Text = "Save"
        '
        'SaveAllMenu1
        '
        Me.SaveAllMenu1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.SaveAllMenu1.Name = "SaveAllMenu1"
        Me.SaveAllMenu1.ShortcutKeyDisplayString = "Ctrl+Shift+S"
        Me.SaveAllMenu1.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveAllMenu1.Size = New System.Drawing.Size(241, 26)
        Me.SaveAllMenu1.Text = "Save All"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(238, 6)
        '
        'ExportMenu1
        '
        Me.ExportMenu1.BackColor = System.Drawing.SystemColors.Control
        Me.ExportMenu1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.ExportMenu1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExportMenu1.Name = "ExportMenu1"
        Me.ExportMenu1.ShortcutKeyDisplayString = "Ctrl+E"
        Me.ExportMenu1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.ExportMenu1.Size = New System.Drawing.Size(241, 26)
        Me.ExportMenu1.Text = "Export Project"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(238, 6)
        '
        'ExitMenu1
        '
        Me.ExitMenu1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.ExitMenu1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitMenu1.Name = "ExitMenu1"
        Me.ExitMenu1.Size = New System.Drawing.Size(241, 26)
        Me.ExitMenu1.Text = "Exit"
        '
        'EditMenu1
        '
        Me.EditMenu1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GoToMenu1, Me.FindMenu1, Me.ToolStripSeparator6, Me.UndoMenu1, Me.RedoMenu1, Me.ToolStripSeparator4, Me.CutMenu1, Me.CopyMenu1, Me.PasteMenu1, Me.DeleteTextMenu1, Me.ToolStripSeparator5, Me.SelectAllMenu1})
        Me.EditMenu1.Name = "EditMenu1"
        Me.EditMenu1.Size = New System.Drawing.Size(49, 30)
        Me.EditMenu1.Text = "Edit"
        '
        'GoToMenu1
        '
        Me.GoToMenu1.Name = "GoToMenu1"
        Me.GoToMenu1.ShortcutKeyDisplayString = "Ctrl+G"
        Me.GoToMenu1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.GoToMenu1.Size = New System.Drawing.Size(218, 26)
        Me.GoToMenu1.Text = "Go to..."
        '
        'FindMenu1
        '
        Me.FindMenu1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuickSearchMenu1, Me.QuickReplaceMenu1})
        Me.FindMenu1.Name = "FindMenu1"
        Me.FindMenu1.Size = New System.Drawing.Size(218, 26)
        Me.FindMenu1.Text = "Find and replace"
        '
        'QuickSearchMenu1
        '
        Me.QuickSearchMenu1.Name = "QuickSearchMenu1"
        Me.QuickSearchMenu1.ShortcutKeyDisplayString = "Ctrl+F"
        Me.QuickSearchMenu1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.QuickSearchMenu1.Size = New System.Drawing.Size(278, 26)
        Me.QuickSearchMenu1.Text = "Quick search..."
        '
        'QuickReplaceMenu1
        '
        Me.QuickReplaceMenu1.Name = "QuickReplaceMenu1"
        Me.QuickReplaceMenu1.ShortcutKeyDisplayString = "Ctrl+H"
        Me.QuickReplaceMenu1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.QuickReplaceMenu1.Size = New System.Drawing.Size(278, 26)
        Me.QuickReplaceMenu1.Text = "Quick replacement..."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(215, 6)
        '
        'UndoMenu1
        '
        Me.UndoMenu1.Name = "UndoMenu1"
        Me.UndoMenu1.ShortcutKeyDisplayString = "Ctrl+Z"
        Me.UndoMenu1.Size = New System.Drawing.Size(218, 26)
        Me.UndoMenu1.Text = "Undo"
        '
        'RedoMenu1
        '
        Me.RedoMenu1.Name = "RedoMenu1"
        Me.RedoMenu1.ShortcutKeyDisplayString = "Ctrl+Shift+Z"
        Me.RedoMenu1.Size = New System.Drawing.Size(218, 26)
        Me.RedoMenu1.Text = "Redo"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(215, 6)
        '
        'CutMenu1
        '
        Me.CutMenu1.Name = "CutMenu1"
        Me.CutMenu1.ShortcutKeyDisplayString = "Ctrl+X"
        Me.CutMenu1.Size = New System.Drawing.Size(218, 26)
        Me.CutMenu1.Text = "Cut"
        '
        'CopyMenu1
        '
        Me.CopyMenu1.Name = "CopyMenu1"
        Me.CopyMenu1.ShortcutKeyDisplayString = "Ctrl+C"
        Me.CopyMenu1.Size = New System.Drawing.Size(218, 26)
        Me.CopyMenu1.Text = "Copy"
        '
        'PasteMenu1
        '
        Me.PasteMenu1.Name = "PasteMenu1"
        Me.PasteMenu1.ShortcutKeyDisplayString = "Ctrl+V"
        Me.PasteMenu1.Size = New System.Drawing.Size(218, 26)
        Me.PasteMenu1.Text = "Paste"
        '
        'DeleteTextMenu1
        '
        Me.DeleteTextMenu1.Name = "DeleteTextMenu1"
        Me.DeleteTextMenu1.ShortcutKeyDisplayString = "Del"
        Me.DeleteTextMenu1.Size = New System.Drawing.Size(218, 26)
        Me.DeleteTextMenu1.Text = "Delete"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(215, 6)
        '
        'SelectAllMenu1
        '
        Me.SelectAllMenu1.Name = "SelectAllMenu1"
        Me.SelectAllMenu1.ShortcutKeyDisplayString = "Ctrl+A"
        Me.SelectAllMenu1.Size = New System.Drawing.Size(218, 26)
        Me.SelectAllMenu1.Text = "Select All"
        '
        'ViewMenu1
        '
        Me.ViewMenu1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewExplorerMenu1, Me.ViewToolboxMenu1, Me.ToolStripSeparator7, Me.ViewActivitiesMenu1, Me.ViewLogcatMenu1, Me.ViewErrorListMenu1, Me.ToolStripSeparator10, Me.ViewTerminalMenu1})
        Me.ViewMenu1.Name = "ViewMenu1"
        Me.ViewMenu1.Size = New System.Drawing.Size(55, 30)
        Me.ViewMenu1.Text = "View"
        '
        'ViewExplorerMenu1
        '
        Me.ViewExplorerMenu1.Checked = True
        Me.ViewExplorerMenu1.CheckOnClick = True
        Me.ViewExplorerMenu1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ViewExplorerMenu1.Name = "ViewExplorerMenu1"
        Me.ViewExplorerMenu1.ShortcutKeyDisplayString = "Ctrl+Shift+E"
        Me.ViewExplorerMenu1.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.ViewExplorerMenu1.Size = New System.Drawing.Size(237, 26)
        Me.ViewExplorerMenu1.Text = "Explorer"
        '
        'ViewToolboxMenu1
        '
        Me.ViewToolboxMenu1.CheckOnClick = True
        Me.ViewToolboxMenu1.Name = "ViewToolboxMenu1"
        Me.ViewToolboxMenu1.ShortcutKeyDisplayString = "Ctrl+Shift+T"
        Me.ViewToolboxMenu1.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.ViewToolboxMenu1.Size = New System.Drawing.Size(237, 26)
        Me.ViewToolboxMenu1.Text = "Toolbox"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(234, 6)
        '
        'ViewActivitiesMenu1
        '
        Me.ViewActivitiesMenu1.Checked = True
        Me.ViewActivitiesMenu1.CheckOnClick = True
        Me.ViewActivitiesMenu1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ViewActivitiesMenu1.Name = "ViewActivitiesMenu1"
        Me.ViewActivitiesMenu1.Size = New System.Drawing.Size(237, 26)
        Me.ViewActivitiesMenu1.Text = "Task List"
        '
        'ViewLogcatMenu1
        '
        Me.ViewLogcatMenu1.CheckOnClick = True
        Me.ViewLogcatMenu1.Name = "ViewLogcatMenu1"
        Me.ViewLogcatMenu1.ShortcutKeyDisplayString = ""
        Me.ViewLogcatMenu1.Size = New System.Drawing.Size(237, 26)
        Me.ViewLogcatMenu1.Text = "Logcat"
        '
        'ViewErrorListMenu1
        '
        Me.ViewErrorListMenu1.CheckOnClick = True
        Me.ViewErrorListMenu1.Name = "ViewErrorListMenu1"
        Me.ViewErrorListMenu1.Size = New System.Drawing.Size(237, 26)
        Me.ViewErrorListMenu1.Text = "Error List"
        Me.ViewErrorListMenu1.Visible = False
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(234, 6)
        '
        'ViewTerminalMenu1
        '
        Me.ViewTerminalMenu1.Name = "ViewTerminalMenu1"
        Me.ViewTerminalMenu1.Size = New System.Drawing.Size(237, 26)
        Me.ViewTerminalMenu1.Text = "Terminal"
        '
        'ProjectMenu1
        '
        Me.ProjectMenu1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddResourceMenu1, Me.AddFaviconMenu1})
        Me.ProjectMenu1.Name = "ProjectMenu1"
        Me.ProjectMenu1.Size = New System.Drawing.Size(69, 30)
        Me.ProjectMenu1.Text = "Project"
        '
        'AddResourceMenu1
        '
        Me.AddResourceMenu1.Name = "AddResourceMenu1"
        Me.AddResourceMenu1.Size = New System.Drawing.Size(193, 26)
        Me.AddResourceMenu1.Text = "Add Resource..."
        '
        'AddFaviconMenu1
        '
        Me.AddFaviconMenu1.Name = "AddFaviconMenu1"
        Me.AddFaviconMenu1.Size = New System.Drawing.Size(193, 26)
        Me.AddFaviconMenu1.Text = "Add Favicon..."
        '
        'BuildMenu1
        '
        Me.BuildMenu1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RunReleaseMenu1, Me.RunLocalhostMenu1, Me.ToolStripSeparator25, Me.UseWebServerMenu1, Me.WebServerMenu1})
        Me.BuildMenu1.Name = "BuildMenu1"
        Me.BuildMenu1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.BuildMenu1.Size = New System.Drawing.Size(57, 30)
        Me.BuildMenu1.Text = "Build"
        '
        'RunReleaseMenu1
        '
        Me.RunReleaseMenu1.Name = "RunReleaseMenu1"
        Me.RunReleaseMenu1.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RunReleaseMenu1.Size = New System.Drawing.Size(251, 26)
        Me.RunReleaseMenu1.Text = "Run"
        '
        'RunLocalhostMenu1
        '
        Me.RunLocalhostMenu1.Name = "RunLocalhostMenu1"
        Me.RunLocalhostMenu1.Size = New System.Drawing.Size(251, 26)
        Me.RunLocalhostMenu1.Text = "Run Localhost"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(248, 6)
        '
        'UseWebServerMenu1
        '
        Me.UseWebServerMenu1.CheckOnClick = True
        Me.UseWebServerMenu1.Name = "UseWebServerMenu1"
        Me.UseWebServerMenu1.ShortcutKeyDisplayString = "Ctrl+W"
        Me.UseWebServerMenu1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.UseWebServerMenu1.Size = New System.Drawing.Size(251, 26)
        Me.UseWebServerMenu1.Text = "Use Web Server"
        '
        'WebServerMenu1
        '
        Me.WebServerMenu1.Name = "WebServerMenu1"
        Me.WebServerMenu1.Size = New System.Drawing.Size(251, 26)
        Me.WebServerMenu1.Text = "Configure Web Server..."
        '
        'ToolsMenu1
        '
        Me.ToolsMenu1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsMenu1})
        Me.ToolsMenu1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolsMenu1.Name = "ToolsMenu1"
        Me.ToolsMenu1.Size = New System.Drawing.Size(58, 30)
        Me.ToolsMenu1.Text = "Tools"
        '
        'OptionsMenu1
        '
        Me.OptionsMenu1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LanguageMenu1, Me.DarkThemeMenu1, Me.SaveAutoMenu1, Me.ToolStripSeparator1, Me.CodeValidatorMenu1})
        Me.OptionsMenu1.Name = "OptionsMenu1"
        Me.OptionsMenu1.Size = New System.Drawing.Size(224, 26)
        Me.OptionsMenu1.Text = "Options"
        '
        'LanguageMenu1
        '
        Me.LanguageMenu1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishLangMenu1, Me.ItalianLangMenu1})
        Me.LanguageMenu1.Name = "LanguageMenu1"
        Me.LanguageMenu1.Size = New System.Drawing.Size(240, 26)
        Me.LanguageMenu1.Text = "Language"
        '
        'EnglishLangMenu1
        '
        Me.EnglishLangMenu1.CheckOnClick = True
        Me.EnglishLangMenu1.Name = "EnglishLangMenu1"
        Me.EnglishLangMenu1.Size = New System.Drawing.Size(142, 26)
        Me.EnglishLangMenu1.Text = "English"
        '
        'ItalianLangMenu1
        '
        Me.ItalianLangMenu1.CheckOnClick = True
        Me.ItalianLangMenu1.Name = "ItalianLangMenu1"
        Me.ItalianLangMenu1.Size = New System.Drawing.Size(142, 26)
        Me.ItalianLangMenu1.Text = "Italiano"
        '
        'DarkThemeMenu1
        '
        Me.DarkThemeMenu1.CheckOnClick = True
        Me.DarkThemeMenu1.Name = "DarkThemeMenu1"
        Me.DarkThemeMenu1.Size = New System.Drawing.Size(240, 26)
        Me.DarkThemeMenu1.Text = "Dark Theme"
        '
        'SaveAutoMenu1
        '
        Me.SaveAutoMenu1.Checked = True
        Me.SaveAutoMenu1.CheckOnClick = True
        Me.SaveAutoMenu1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SaveAutoMenu1.Name = "SaveAutoMenu1"
        Me.SaveAutoMenu1.ShortcutKeyDisplayString = "Ctrl+Alt+S"
        Me.SaveAutoMenu1.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveAutoMenu1.Size = New System.Drawing.Size(240, 26)
        Me.SaveAutoMenu1.Text = "Auto Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(237, 6)
        '
        'CodeValidatorMenu1
        '
        Me.CodeValidatorMenu1.CheckOnClick = True
        Me.CodeValidatorMenu1.Name = "CodeValidatorMenu1"
        Me.CodeValidatorMenu1.Size = New System.Drawing.Size(240, 26)
        Me.CodeValidatorMenu1.Text = "Enable Code Validator"
        '
        'WindowMenu1
        '
        Me.WindowMenu1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveLayMenu1, Me.ApplyLayMenu1, Me.ManageLaysMenu1, Me.ToolStripSeparator9, Me.CloseAllTabsMenu1})
        Me.WindowMenu1.Name = "WindowMenu1"
        Me.WindowMenu1.Size = New System.Drawing.Size(78, 30)
        Me.WindowMenu1.Text = "Window"
        '
        'SaveLayMenu1
        '
        Me.SaveLayMenu1.Name = "SaveLayMenu1"
        Me.SaveLayMenu1.Size = New System.Drawing.Size(259, 26)
        Me.SaveLayMenu1.Text = "Save Window Layout"
        '
        'ApplyLayMenu1
        '
        Me.ApplyLayMenu1.Name = "ApplyLayMenu1"
        Me.ApplyLayMenu1.Size = New System.Drawing.Size(259, 26)
        Me.ApplyLayMenu1.Text = "Apply Window Layout"
        '
        'ManageLaysMenu1
        '
        Me.ManageLaysMenu1.Name = "ManageLaysMenu1"
        Me.ManageLaysMenu1.Size = New System.Drawing.Size(259, 26)
        Me.ManageLaysMenu1.Text = "Manage Window Layouts"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(256, 6)
        '
        'CloseAllTabsMenu1
        '
        Me.CloseAllTabsMenu1.Name = "CloseAllTabsMenu1"
        Me.CloseAllTabsMenu1.Size = New System.Drawing.Size(259, 26)
        Me.CloseAllTabsMenu1.Text = "Close All Tabs"
        '
        'HelpMenu1
        '
        Me.HelpMenu1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WebsiteMenu1, Me.PrivacyMenu1, Me.SampleProjectsMenu1, Me.ToolStripSeparator31, Me.ContributeMenu1, Me.ToolStripSeparator32, Me.InfoMenu1})
        Me.HelpMenu1.Name = "HelpMenu1"
        Me.HelpMenu1.Size = New System.Drawing.Size(55, 30)
        Me.HelpMenu1.Text = "Help"
        '
        'WebsiteMenu1
        '
        Me.WebsiteMenu1.Name = "WebsiteMenu1"
        Me.WebsiteMenu1.Size = New System.Drawing.Size(274, 26)
        Me.WebsiteMenu1.Text = "Visit the Website"
        '
        'PrivacyMenu1
        '
        Me.PrivacyMenu1.Name = "PrivacyMenu1"
        Me.PrivacyMenu1.Size = New System.Drawing.Size(274, 26)
        Me.PrivacyMenu1.Text = "Privacy Policy"
        '
        'SampleProjectsMenu1
        '
        Me.SampleProjectsMenu1.Name = "SampleProjectsMenu1"
        Me.SampleProjectsMenu1.Size = New System.Drawing.Size(274, 26)
        Me.SampleProjectsMenu1.Text = "Download Sample Projects"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(271, 6)
        '
        'ContributeMenu1
        '
        Me.ContributeMenu1.Name = "ContributeMenu1"
        Me.ContributeMenu1.Size = New System.Drawing.Size(274, 26)
        Me.ContributeMenu1.Text = "Contribute to Development"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(271, 6)
        '
        'InfoMenu1
        '
        Me.InfoMenu1.Name = "InfoMenu1"
        Me.InfoMenu1.Size = New System.Drawing.Size(274, 26)
        Me.InfoMenu1.Text = "About StarlyCode Studio"
        '
        'ContextEdit
        '
        Me.ContextEdit.BackColor = System.Drawing.Color.White
        Me.ContextEdit.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.ContextEdit.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoCtxEdit, Me.RedoCtxEdit, Me.ToolStripSeparator19, Me.CutCtxEdit, Me.CopyCtxEdit, Me.PasteCtxEdit, Me.DeleteCtxEdit, Me.ToolStripSeparator20, Me.SelectAllCtxEdit, Me.ToolStripSeparator22, Me.AddActivityCtxEdit})
        Me.ContextEdit.Name = "ContextMenuStrip1"
        Me.ContextEdit.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ContextEdit.Size = New System.Drawing.Size(205, 214)
        '
        'UndoCtxEdit
        '
        Me.UndoCtxEdit.Name = "UndoCtxEdit"
        Me.UndoCtxEdit.ShortcutKeyDisplayString = "Ctrl+Z"
        Me.UndoCtxEdit.Size = New System.Drawing.Size(204, 24)
        Me.UndoCtxEdit.Text = "Undo"
        '
        'RedoCtxEdit
        '
        Me.RedoCtxEdit.Name = "RedoCtxEdit"
        Me.RedoCtxEdit.ShortcutKeyDisplayString = "Ctrl+Shift+Z"
        Me.RedoCtxEdit.Size = New System.Drawing.Size(204, 24)
        Me.RedoCtxEdit.Text = "Redo"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(201, 6)
        '
        'CutCtxEdit
        '
        Me.CutCtxEdit.Name = "CutCtxEdit"
        Me.CutCtxEdit.ShortcutKeyDisplayString = "Ctrl+X"
        Me.CutCtxEdit.Size = New System.Drawing.Size(204, 24)
        Me.CutCtxEdit.Text = "Cut"
        '
        'CopyCtxEdit
        '
        Me.CopyCtxEdit.Name = "CopyCtxEdit"
        Me.CopyCtxEdit.ShortcutKeyDisplayString = "Ctrl+C"
        Me.CopyCtxEdit.Size = New System.Drawing.Size(204, 24)
        Me.CopyCtxEdit.Text = "Copy"
        '
        'PasteCtxEdit
        '
        Me.PasteCtxEdit.Name = "PasteCtxEdit"
        Me.PasteCtxEdit.ShortcutKeyDisplayString = "Ctrl+V"
        Me.PasteCtxEdit.Size = New System.Drawing.Size(204, 24)
        Me.PasteCtxEdit.Text = "Paste"
        '
        'DeleteCtxEdit
        '
        Me.DeleteCtxEdit.Name = "DeleteCtxEdit"
        Me.DeleteCtxEdit.ShortcutKeyDisplayString = "Del"
        Me.DeleteCtxEdit.Size = New System.Drawing.Size(204, 24)
        Me.DeleteCtxEdit.Text = "Delete"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(201, 6)
        '
        'SelectAllCtxEdit
        '
        Me.SelectAllCtxEdit.Name = "SelectAllCtxEdit"
        Me.SelectAllCtxEdit.ShortcutKeyDisplayString = "Ctrl+A"
        Me.SelectAllCtxEdit.Size = New System.Drawing.Size(204, 24)
        Me.SelectAllCtxEdit.Text = "Select All"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(201, 6)
        '
        'AddActivityCtxEdit
        '
        Me.AddActivityCtxEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActivityAddCtxEdit, Me.ActivityChangeCtxEdit, Me.ActivityDeleteCtxEdit, Me.ActivityHackCtxEdit, Me.ActivityImproveCtxEdit, Me.ActivityUndoneCtxEdit, Me.ActivityTodoCtxEdit})
        Me.AddActivityCtxEdit.Name = "AddActivityCtxEdit"
        Me.AddActivityCtxEdit.Size = New System.Drawing.Size(204, 24)
        Me.AddActivityCtxEdit.Text = "Add Task"
        '
        'ActivityAddCtxEdit
        '
        Me.ActivityAddCtxEdit.Name = "ActivityAddCtxEdit"
        Me.ActivityAddCtxEdit.Size = New System.Drawing.Size(147, 26)
        Me.ActivityAddCtxEdit.Text = "Add"
        '
        'ActivityChangeCtxEdit
        '
        Me.ActivityChangeCtxEdit.Name = "ActivityChangeCtxEdit"
        Me.ActivityChangeCtxEdit.Size = New System.Drawing.Size(147, 26)
        Me.ActivityChangeCtxEdit.Text = "Change"
        '
        'ActivityDeleteCtxEdit
        '
        Me.ActivityDeleteCtxEdit.Name = "ActivityDeleteCtxEdit"
        Me.ActivityDeleteCtxEdit.Size = New System.Drawing.Size(147, 26)
        Me.ActivityDeleteCtxEdit.Text = "Delete"
        '
        'ActivityHackCtxEdit
        '
        Me.ActivityHackCtxEdit.Name = "ActivityHackCtxEdit"
        Me.ActivityHackCtxEdit.Size = New System.Drawing.Size(147, 26)
        Me.ActivityHackCtxEdit.Text = "Hack"
        '
        'ActivityImproveCtxEdit
        '
        Me.ActivityImproveCtxEdit.Name = "ActivityImproveCtxEdit"
        Me.ActivityImproveCtxEdit.Size = New System.Drawing.Size(147, 26)
        Me.ActivityImproveCtxEdit.Text = "Improve"
        '
        'ActivityUndoneCtxEdit
        '
        Me.ActivityUndoneCtxEdit.Name = "ActivityUndoneCtxEdit"
        Me.ActivityUndoneCtxEdit.Size = New System.Drawing.Size(147, 26)
        Me.ActivityUndoneCtxEdit.Text = "Undone"
        '
        'ActivityTodoCtxEdit
        '
        Me.ActivityTodoCtxEdit.Name = "ActivityTodoCtxEdit"
        Me.ActivityTodoCtxEdit.Size = New System.Drawing.Size(147, 26)
        Me.ActivityTodoCtxEdit.Text = "Todo"
        '
        'ExportProjectDialog
        '
        Me.ExportProjectDialog.Description = "Select the export folder"
        '
        'AddResxDialog
        '
        '
        'IntSenseIMGList
        '
        Me.IntSenseIMGList.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.IntSenseIMGList.ImageStream = CType(resources.GetObject("IntSenseIMGList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IntSenseIMGList.TransparentColor = System.Drawing.Color.Transparent
        Me.IntSenseIMGList.Images.SetKeyName(0, "Copyright.png")
        Me.IntSenseIMGList.Images.SetKeyName(1, "file_type_font_2x.png")
        Me.IntSenseIMGList.Images.SetKeyName(2, "boxCSS.png")
        Me.IntSenseIMGList.Images.SetKeyName(3, "boxHTML.png")
        Me.IntSenseIMGList.Images.SetKeyName(4, "boxJS.png")
        Me.IntSenseIMGList.Images.SetKeyName(5, "boxPHP.png")
        Me.IntSenseIMGList.Images.SetKeyName(6, "file_type_css_2x.png")
        Me.IntSenseIMGList.Images.SetKeyName(7, "file_type_html_2x.png")
        Me.IntSenseIMGList.Images.SetKeyName(8, "file_type_js_2x.png")
        Me.IntSenseIMGList.Images.SetKeyName(9, "file_type_php_2x.png")
        Me.IntSenseIMGList.Images.SetKeyName(10, "file_type_default_2x.png")
        Me.IntSenseIMGList.Images.SetKeyName(11, "file_type_default_2x.png")
        Me.IntSenseIMGList.Images.SetKeyName(12, "file_type_default_2x.png")
        Me.IntSenseIMGList.Images.SetKeyName(13, "file_type_default_2x.png")
        Me.IntSenseIMGList.Images.SetKeyName(14, "file_type_folder.png")
        Me.IntSenseIMGList.Images.SetKeyName(15, "file_type_textfile.png")
        '
        'ContextExplorer
        '
        Me.ContextExplorer.BackColor = System.Drawing.Color.White
        Me.ContextExplorer.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.ContextExplorer.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextExplorer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenCtxExplorer, Me.OpenInExplorerCtxExplorer, Me.ToolStripSeparator15, Me.AddResCtxExplorer, Me.ToolStripSeparator21, Me.NewFolderCtxExplorer, Me.NewFileCtxExplorer, Me.NewSVGCtxExplorer, Me.ToolStripSeparator18, Me.RenameCtxExplorer, Me.DeleteCtxExplorer, Me.ToolStripSeparator8, Me.CopyPathCtxExplorer, Me.CopyWebPathCtxExplorer, Me.ToolStripSeparator13, Me.ExpandAllCtxExplorer, Me.CollapseAllCtxExplorer})
        Me.ContextExplorer.Name = "ContextMenuStrip1"
        Me.ContextExplorer.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ContextExplorer.Size = New System.Drawing.Size(190, 322)
        '
        'OpenCtxExplorer
        '
        Me.OpenCtxExplorer.Name = "OpenCtxExplorer"
        Me.OpenCtxExplorer.Size = New System.Drawing.Size(189, 24)
        Me.OpenCtxExplorer.Text = "Open"
        '
        'OpenInExplorerCtxExplorer
        '
        Me.OpenInExplorerCtxExplorer.Name = "OpenInExplorerCtxExplorer"
        Me.OpenInExplorerCtxExplorer.Size = New System.Drawing.Size(189, 24)
        Me.OpenInExplorerCtxExplorer.Text = "Open in Explorer"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(186, 6)
        '
        'AddResCtxExplorer
        '
        Me.AddResCtxExplorer.Name = "AddResCtxExplorer"
        Me.AddResCtxExplorer.Size = New System.Drawing.Size(189, 24)
        Me.AddResCtxExplorer.Text = "Add Resource..."
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(186, 6)
        '
        'NewFolderCtxExplorer
        '
        Me.NewFolderCtxExplorer.Name = "NewFolderCtxExplorer"
        Me.NewFolderCtxExplorer.Size = New System.Drawing.Size(189, 24)
        Me.NewFolderCtxExplorer.Text = "New Folder"
        '
        'NewFileCtxExplorer
        '
        Me.NewFileCtxExplorer.Name = "NewFileCtxExplorer"
        Me.NewFileCtxExplorer.Size = New System.Drawing.Size(189, 24)
        Me.NewFileCtxExplorer.Text = "New File"
        '
        'NewSVGCtxExplorer
        '
        Me.NewSVGCtxExplorer.Name = "NewSVGCtxExplorer"
        Me.NewSVGCtxExplorer.Size = New System.Drawing.Size(189, 24)
        Me.NewSVGCtxExplorer.Text = "New SVG Image"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(186, 6)
        '
        'RenameCtxExplorer
        '
        Me.RenameCtxExplorer.Name = "RenameCtxExplorer"
        Me.RenameCtxExplorer.Size = New System.Drawing.Size(189, 24)
        Me.RenameCtxExplorer.Text = "Rename"
        '
        'DeleteCtxExplorer
        '
        Me.DeleteCtxExplorer.Name = "DeleteCtxExplorer"
        Me.DeleteCtxExplorer.ShortcutKeyDisplayString = "Del"
        Me.DeleteCtxExplorer.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.DeleteCtxExplorer.Size = New System.Drawing.Size(189, 24)
        Me.DeleteCtxExplorer.Text = "Delete"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(186, 6)
        '
        'CopyPathCtxExplorer
        '
        Me.CopyPathCtxExplorer.Name = "CopyPathCtxExplorer"
        Me.CopyPathCtxExplorer.Size = New System.Drawing.Size(189, 24)
        Me.CopyPathCtxExplorer.Text = "Copy Path"
        '
        'CopyWebPathCtxExplorer
        '
        Me.CopyWebPathCtxExplorer.Name = "CopyWebPathCtxExplorer"
        Me.CopyWebPathCtxExplorer.Size = New System.Drawing.Size(189, 24)
        Me.CopyWebPathCtxExplorer.Text = "Copy Web Path"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(186, 6)
        '
        'ExpandAllCtxExplorer
        '
        Me.ExpandAllCtxExplorer.Name = "ExpandAllCtxExplorer"
        Me.ExpandAllCtxExplorer.Size = New System.Drawing.Size(189, 24)
        Me.ExpandAllCtxExplorer.Text = "Expand All"
        '
        'CollapseAllCtxExplorer
        '
        Me.CollapseAllCtxExplorer.Name = "CollapseAllCtxExplorer"
        Me.CollapseAllCtxExplorer.Size = New System.Drawing.Size(189, 24)
        Me.CollapseAllCtxExplorer.Text = "Collapse All"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.PnlLongMenu)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PnlSidebar)
        Me.SplitContainer1.Panel1MinSize = 39
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2MinSize = 500
        Me.SplitContainer1.Size = New System.Drawing.Size(1022, 544)
        Me.SplitContainer1.SplitterDistance = 200
        Me.SplitContainer1.TabIndex = 35
        '
        'PnlLongMenu
        '
        Me.PnlLongMenu.BackColor = System.Drawing.Color.White
        Me.PnlLongMenu.Controls.Add(Me.ExplorerTreeView)
        Me.PnlLongMenu.Controls.Add(Me.ToolboxListView)
        Me.PnlLongMenu.Controls.Add(Me.AdvancedPanel1)
        Me.PnlLongMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlLongMenu.Location = New System.Drawing.Point(39, 0)
        Me.PnlLongMenu.Name = "PnlLongMenu"
        Me.PnlLongMenu.Size = New System.Drawing.Size(161, 544)
        Me.PnlLongMenu.TabIndex = 42
        '
        'ExplorerTreeView
        '
        Me.ExplorerTreeView.AlternateBackColor = System.Drawing.SystemColors.Window
        Me.ExplorerTreeView.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.ExplorerTreeView.BackColor = System.Drawing.Color.White
        Me.ExplorerTreeView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ExplorerTreeView.ContextMenuStrip = Me.ContextExplorer
        Me.ExplorerTreeView.DarkTheme = False
        Me.ExplorerTreeView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExplorerTreeView.DrawMode = System.Windows.Forms.TreeViewDrawMode.OwnerDrawText
        Me.ExplorerTreeView.FileIcon = Nothing
        Me.ExplorerTreeView.FolderIcon = Nothing
        Me.ExplorerTreeView.FolderOpenedIcon = Nothing
        Me.ExplorerTreeView.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.ExplorerTreeView.FullRowSelect = True
        Me.ExplorerTreeView.HideSelection = False
        Me.ExplorerTreeView.IconConfig = Nothing
        Me.ExplorerTreeView.IconCSharp = Nothing
        Me.ExplorerTreeView.IconCSS = Nothing
        Me.ExplorerTreeView.IconFonts = Nothing
        Me.ExplorerTreeView.IconGit = Nothing
        Me.ExplorerTreeView.IconHTML = Nothing
        Me.ExplorerTreeView.IconImages = Nothing
        Me.ExplorerTreeView.IconJS = Nothing
        Me.ExplorerTreeView.IconPHP = Nothing
        Me.ExplorerTreeView.IconSVG = Nothing
        Me.ExplorerTreeView.IconTXT = Nothing
        Me.ExplorerTreeView.IconVisualBasic = Nothing
        Me.ExplorerTreeView.IconXML = Nothing
        Me.ExplorerTreeView.Indent = 19
        Me.ExplorerTreeView.Location = New System.Drawing.Point(0, 28)
        Me.ExplorerTreeView.Name = "ExplorerTreeView"
        Me.ExplorerTreeView.ShowLines = False
        Me.ExplorerTreeView.Size = New System.Drawing.Size(161, 516)
        Me.ExplorerTreeView.TabIndex = 28
        '
        'ToolboxListView
        '
        Me.ToolboxListView.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ToolboxListView.AllowDrop = True
        Me.ToolboxListView.BackColor = System.Drawing.Color.White
        Me.ToolboxListView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ToolboxListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolboxListView.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.ToolboxListView.FullRowSelect = True
        Me.ToolboxListView.Location = New System.Drawing.Point(0, 28)
        Me.ToolboxListView.MultiSelect = False
        Me.ToolboxListView.Name = "ToolboxListView"
        Me.ToolboxListView.Size = New System.Drawing.Size(161, 516)
        Me.ToolboxListView.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ToolboxListView.TabIndex = 27
        Me.ToolboxListView.UseCompatibleStateImageBehavior = False
        Me.ToolboxListView.View = System.Windows.Forms.View.SmallIcon
        Me.ToolboxListView.Visible = False
        '
        'AdvancedPanel1
        '
        Me.AdvancedPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.AdvancedPanel1.ColorHover = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.AdvancedPanel1.ColorLeave = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.AdvancedPanel1.Controls.Add(Me.AdvPanelText)
        Me.AdvancedPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AdvancedPanel1.Location = New System.Drawing.Point(0, 0)
        Me.AdvancedPanel1.Name = "AdvancedPanel1"
        Me.AdvancedPanel1.PanelHover = False
        Me.AdvancedPanel1.Size = New System.Drawing.Size(161, 28)
        Me.AdvancedPanel1.TabIndex = 26
        '
        'AdvPanelText
        '
        Me.AdvPanelText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AdvPanelText.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.AdvPanelText.Location = New System.Drawing.Point(0, 0)
        Me.AdvPanelText.Name = "AdvPanelText"
        Me.AdvPanelText.Size = New System.Drawing.Size(161, 28)
        Me.AdvPanelText.TabIndex = 1
        Me.AdvPanelText.Text = "EXPLORER"
        Me.AdvPanelText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.AdvPanelText.UseCompatibleTextRendering = True
        '
        'PnlSidebar
        '
        Me.PnlSidebar.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.PnlSidebar.Controls.Add(Me.BtnSaveAll)
        Me.PnlSidebar.Controls.Add(Me.PnlActive)
        Me.PnlSidebar.Controls.Add(Me.BtnSave)
        Me.PnlSidebar.Controls.Add(Me.BtnNewProject)
        Me.PnlSidebar.Controls.Add(Me.PnlSeparator1)
        Me.PnlSidebar.Controls.Add(Me.BtnSettings)
        Me.PnlSidebar.Controls.Add(Me.BtnShowToolbox)
        Me.PnlSidebar.Controls.Add(Me.BtnShowExplorer)
        Me.PnlSidebar.Dock = System.Windows.Forms.DockStyle.Left
        Me.PnlSidebar.Location = New System.Drawing.Point(0, 0)
        Me.PnlSidebar.Name = "PnlSidebar"
        Me.PnlSidebar.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.PnlSidebar.Size = New System.Drawing.Size(39, 544)
        Me.PnlSidebar.TabIndex = 41
        '
        'BtnSaveAll
        '
        Me.BtnSaveAll.BackColor = System.Drawing.Color.Transparent
        Me.BtnSaveAll.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnSaveAll.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnSaveAll.FlatAppearance.BorderSize = 0
        Me.BtnSaveAll.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnSaveAll.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnSaveAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSaveAll.ForeColor = System.Drawing.Color.Transparent
        Me.BtnSaveAll.Image = My.Resources.Resources.img_save_all
        Me.BtnSaveAll.Location = New System.Drawing.Point(5, 157)
        Me.BtnSaveAll.Name = "BtnSaveAll"
        Me.BtnSaveAll.ShowFocus = False
        Me.BtnSaveAll.Size = New System.Drawing.Size(34, 39)
        Me.BtnSaveAll.TabIndex = 8
        Me.BtnSaveAll.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnSaveAll, "Save All (Ctrl + Shift + S)")
        Me.BtnSaveAll.UseVisualStyleBackColor = False
        '
        'PnlActive
        '
        Me.PnlActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.PnlActive.Location = New System.Drawing.Point(0, 0)
        Me.PnlActive.Name = "PnlActive"
        Me.PnlActive.Size = New System.Drawing.Size(2, 39)
        Me.PnlActive.TabIndex = 7
        Me.PnlActive.Visible = False
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.Transparent
        Me.BtnSave.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnSave.FlatAppearance.BorderSize = 0
        Me.BtnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.ForeColor = System.Drawing.Color.Transparent
        Me.BtnSave.Image = My.Resources.Resources.img_save
        Me.BtnSave.Location = New System.Drawing.Point(5, 118)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.ShowFocus = False
        Me.BtnSave.Size = New System.Drawing.Size(34, 39)
        Me.BtnSave.TabIndex = 6
        Me.BtnSave.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnSave, "Save (Ctrl + S)")
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'BtnNewProject
        '
        Me.BtnNewProject.BackColor = System.Drawing.Color.Transparent
        Me.BtnNewProject.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnNewProject.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnNewProject.FlatAppearance.BorderSize = 0
        Me.BtnNewProject.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnNewProject.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnNewProject.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNewProject.ForeColor = System.Drawing.Color.Transparent
        Me.BtnNewProject.Image = My.Resources.Resources.img_new
        Me.BtnNewProject.Location = New System.Drawing.Point(5, 79)
        Me.BtnNewProject.Name = "BtnNewProject"
        Me.BtnNewProject.ShowFocus = False
        Me.BtnNewProject.Size = New System.Drawing.Size(34, 39)
        Me.BtnNewProject.TabIndex = 5
        Me.BtnNewProject.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnNewProject, "New Project (CTRL + N)")
        Me.BtnNewProject.UseVisualStyleBackColor = False
        '
        'PnlSeparator1
        '
        Me.PnlSeparator1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PnlSeparator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlSeparator1.Location = New System.Drawing.Point(5, 78)
        Me.PnlSeparator1.Name = "PnlSeparator1"
        Me.PnlSeparator1.Size = New System.Drawing.Size(34, 1)
        Me.PnlSeparator1.TabIndex = 4
        '
        'BtnSettings
        '
        Me.BtnSettings.BackColor = System.Drawing.Color.Transparent
        Me.BtnSettings.ContextMenuStrip = Me.ContextNotify
        Me.BtnSettings.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnSettings.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnSettings.FlatAppearance.BorderSize = 0
        Me.BtnSettings.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnSettings.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSettings.ForeColor = System.Drawing.Color.Transparent
        Me.BtnSettings.Image = My.Resources.Resources.img_settings
        Me.BtnSettings.Location = New System.Drawing.Point(5, 505)
        Me.BtnSettings.Name = "BtnSettings"
        Me.BtnSettings.ShowFocus = False
        Me.BtnSettings.Size = New System.Drawing.Size(34, 39)
        Me.BtnSettings.TabIndex = 3
        Me.BtnSettings.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnSettings, "Manage...")
        Me.BtnSettings.UseVisualStyleBackColor = False
        '
        'ContextNotify
        '
        Me.ContextNotify.BackColor = System.Drawing.Color.White
        Me.ContextNotify.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.ContextNotify.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextNotify.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RunReleaseCtxNotify, Me.ToolStripSeparator28, Me.WebServerCtxNotify, Me.ToolStripSeparator29, Me.ExitCtxNotify})
        Me.ContextNotify.Name = "ContextMenuStrip1"
        Me.ContextNotify.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ContextNotify.Size = New System.Drawing.Size(232, 88)
        '
        'RunReleaseCtxNotify
        '
        Me.RunReleaseCtxNotify.Name = "RunReleaseCtxNotify"
        Me.RunReleaseCtxNotify.Size = New System.Drawing.Size(231, 24)
        Me.RunReleaseCtxNotify.Text = "Run"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(228, 6)
        '
        'WebServerCtxNotify
        '
        Me.WebServerCtxNotify.Name = "WebServerCtxNotify"
        Me.WebServerCtxNotify.Size = New System.Drawing.Size(231, 24)
        Me.WebServerCtxNotify.Text = "Configure Web Server..."
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(228, 6)
        '
        'ExitCtxNotify
        '
        Me.ExitCtxNotify.Name = "ExitCtxNotify"
        Me.ExitCtxNotify.Size = New System.Drawing.Size(231, 24)
        Me.ExitCtxNotify.Text = "Exit"
        '
        'BtnShowToolbox
        '
        Me.BtnShowToolbox.BackColor = System.Drawing.Color.Transparent
        Me.BtnShowToolbox.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnShowToolbox.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnShowToolbox.FlatAppearance.BorderSize = 0
        Me.BtnShowToolbox.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnShowToolbox.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnShowToolbox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnShowToolbox.ForeColor = System.Drawing.Color.Transparent
        Me.BtnShowToolbox.Image = My.Resources.Resources.img_additems
        Me.BtnShowToolbox.Location = New System.Drawing.Point(5, 39)
        Me.BtnShowToolbox.Name = "BtnShowToolbox"
        Me.BtnShowToolbox.ShowFocus = False
        Me.BtnShowToolbox.Size = New System.Drawing.Size(34, 39)
        Me.BtnShowToolbox.TabIndex = 2
        Me.BtnShowToolbox.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnShowToolbox, "Toolbox (CTRL + Shift + T)")
        Me.BtnShowToolbox.UseVisualStyleBackColor = False
        '
        'BtnShowExplorer
        '
        Me.BtnShowExplorer.BackColor = System.Drawing.Color.Transparent
        Me.BtnShowExplorer.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnShowExplorer.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnShowExplorer.FlatAppearance.BorderSize = 0
        Me.BtnShowExplorer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnShowExplorer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnShowExplorer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnShowExplorer.ForeColor = System.Drawing.Color.Transparent
        Me.BtnShowExplorer.Image = My.Resources.Resources.img_explore
        Me.BtnShowExplorer.Location = New System.Drawing.Point(5, 0)
        Me.BtnShowExplorer.Name = "BtnShowExplorer"
        Me.BtnShowExplorer.ShowFocus = False
        Me.BtnShowExplorer.Size = New System.Drawing.Size(34, 39)
        Me.BtnShowExplorer.TabIndex = 1
        Me.BtnShowExplorer.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BtnShowExplorer, "Explorer (CTRL + Shift + E)")
        Me.BtnShowExplorer.UseVisualStyleBackColor = False
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.TabControl1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Splitter1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.DocumentMap1)
        Me.SplitContainer2.Panel1MinSize = 150
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.PnlBottomView)
        Me.SplitContainer2.Panel2MinSize = 24
        Me.SplitContainer2.Size = New System.Drawing.Size(818, 544)
        Me.SplitContainer2.SplitterDistance = 371
        Me.SplitContainer2.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.TabControl1.ContextMenuStrip = Me.ContextTabs
        Me.TabControl1.DarkTheme = False
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Windows.Forms.Padding(1, 26, 1, 1)
        Me.TabControl1.Size = New System.Drawing.Size(684, 371)
        Me.TabControl1.TabIndex = 7
        Me.TabControl1.Text = "TabControl1"
        '
        'ContextTabs
        '
        Me.ContextTabs.BackColor = System.Drawing.Color.White
        Me.ContextTabs.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextTabs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseAllCtxTabs})
        Me.ContextTabs.Name = "ContextTabs"
        Me.ContextTabs.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ContextTabs.Size = New System.Drawing.Size(170, 28)
        '
        'CloseAllCtxTabs
        '
        Me.CloseAllCtxTabs.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.CloseAllCtxTabs.Name = "CloseAllCtxTabs"
        Me.CloseAllCtxTabs.Size = New System.Drawing.Size(169, 24)
        Me.CloseAllCtxTabs.Text = "Close All Tabs"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(684, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 371)
        Me.Splitter1.TabIndex = 6
        Me.Splitter1.TabStop = False
        '
        'DocumentMap1
        '
        Me.DocumentMap1.Dock = System.Windows.Forms.DockStyle.Right
        Me.DocumentMap1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DocumentMap1.Location = New System.Drawing.Point(687, 0)
        Me.DocumentMap1.Name = "DocumentMap1"
        Me.DocumentMap1.Size = New System.Drawing.Size(131, 371)
        Me.DocumentMap1.TabIndex = 5
        Me.DocumentMap1.Target = Nothing
        Me.DocumentMap1.Text = "DocumentMap1"
        '
        'PnlBottomView
        '
        Me.PnlBottomView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBottomView.Controls.Add(Me.PnlBottomLongMenu)
        Me.PnlBottomView.Controls.Add(Me.PnlBottomShortMenu)
        Me.PnlBottomView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBottomView.Location = New System.Drawing.Point(0, 0)
        Me.PnlBottomView.Name = "PnlBottomView"
        Me.PnlBottomView.Size = New System.Drawing.Size(818, 169)
        Me.PnlBottomView.TabIndex = 44
        '
        'PnlBottomLongMenu
        '
        Me.PnlBottomLongMenu.Controls.Add(Me.ErrorListView)
        Me.PnlBottomLongMenu.Controls.Add(Me.PnlLog)
        Me.PnlBottomLongMenu.Controls.Add(Me.ListActivities)
        Me.PnlBottomLongMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBottomLongMenu.Location = New System.Drawing.Point(0, 24)
        Me.PnlBottomLongMenu.Name = "PnlBottomLongMenu"
        Me.PnlBottomLongMenu.Size = New System.Drawing.Size(816, 143)
        Me.PnlBottomLongMenu.TabIndex = 43
        '
        'ErrorListView
        '
        Me.ErrorListView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ErrorListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ErrorListViewDescription, Me.ErrorListViewLine, Me.ErrorListViewPosition})
        Me.ErrorListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ErrorListView.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.ErrorListView.FullRowSelect = True
        Me.ErrorListView.GridLines = True
        Me.ErrorListView.Location = New System.Drawing.Point(0, 0)
        Me.ErrorListView.Name = "ErrorListView"
        Me.ErrorListView.Size = New System.Drawing.Size(816, 143)
        Me.ErrorListView.TabIndex = 3
        Me.ErrorListView.UseCompatibleStateImageBehavior = False
        Me.ErrorListView.View = System.Windows.Forms.View.Details
        Me.ErrorListView.Visible = False
        '
        'ErrorListViewDescription
        '
        Me.ErrorListViewDescription.Text = "Description"
        Me.ErrorListViewDescription.Width = 800
        '
        'ErrorListViewLine
        '
        Me.ErrorListViewLine.Text = "Line"
        '
        'ErrorListViewPosition
        '
        Me.ErrorListViewPosition.Text = "Position"
        '
        'PnlLog
        '
        Me.PnlLog.Controls.Add(Me.Logcat)
        Me.PnlLog.Controls.Add(Me.ToolStripLog)
        Me.PnlLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlLog.Location = New System.Drawing.Point(0, 0)
        Me.PnlLog.Name = "PnlLog"
        Me.PnlLog.Size = New System.Drawing.Size(816, 143)
        Me.PnlLog.TabIndex = 2
        Me.PnlLog.Visible = False
        '
        'Logcat
        '
        Me.Logcat.AutoCompleteBracketsList = New Char() {Global.Microsoft.VisualBasic.ChrW(40), Global.Microsoft.VisualBasic.ChrW(41), Global.Microsoft.VisualBasic.ChrW(123), Global.Microsoft.VisualBasic.ChrW(125), Global.Microsoft.VisualBasic.ChrW(91), Global.Microsoft.VisualBasic.ChrW(93), Global.Microsoft.VisualBasic.ChrW(34), Global.Microsoft.VisualBasic.ChrW(34), Global.Microsoft.VisualBasic.ChrW(39), Global.Microsoft.VisualBasic.ChrW(39)}
        Me.Logcat.AutoIndentCharsPatterns = ""
        Me.Logcat.AutoScrollMinSize = New System.Drawing.Size(32, 48)
        Me.Logcat.BackBrush = Nothing
        Me.Logcat.CharHeight = 18
        Me.Logcat.CharWidth = 10
        Me.Logcat.CommentPrefix = Nothing
        Me.Logcat.CurrentLineColor = System.Drawing.SystemColors.ActiveBorder
        Me.Logcat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Logcat.DefaultMarkerSize = 8
        Me.Logcat.DisabledColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.Logcat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Logcat.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.Logcat.Hotkeys = resources.GetString("Logcat.Hotkeys")
        Me.Logcat.IndentBackColor = System.Drawing.Color.White
        Me.Logcat.IsReplaceMode = False
        Me.Logcat.Language = StarlyIDEtoolsNS.Language.C
        Me.Logcat.LeftBracket = Global.Microsoft.VisualBasic.ChrW(60)
        Me.Logcat.LeftBracket2 = Global.Microsoft.VisualBasic.ChrW(40)
        Me.Logcat.LineNumberColor = System.Drawing.SystemColors.ActiveCaption
        Me.Logcat.Location = New System.Drawing.Point(30, 0)
        Me.Logcat.Name = "Logcat"
        Me.Logcat.Paddings = New System.Windows.Forms.Padding(15)
        Me.Logcat.RightBracket = Global.Microsoft.VisualBasic.ChrW(62)
        Me.Logcat.RightBracket2 = Global.Microsoft.VisualBasic.ChrW(41)
        Me.Logcat.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Logcat.ServiceColors = Nothing
        Me.Logcat.ServiceLinesColor = System.Drawing.Color.LightGray
        Me.Logcat.ShowLineNumbers = False
        Me.Logcat.Size = New System.Drawing.Size(786, 143)
        Me.Logcat.TabIndex = 1
        Me.Logcat.Zoom = 100
        '
        'ToolStripLog
        '
        Me.ToolStripLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ToolStripLog.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStripLog.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripLog.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripLog.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BtnClearLogcat, Me.BtnScrollLogcat})
        Me.ToolStripLog.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripLog.Name = "ToolStripLog"
        Me.ToolStripLog.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStripLog.Size = New System.Drawing.Size(30, 143)
        Me.ToolStripLog.TabIndex = 0
        Me.ToolStripLog.Text = "ToolStrip1"
        '
        'BtnClearLogcat
        '
        Me.BtnClearLogcat.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnClearLogcat.Image = My.Resources.Resources.img_trash_black
        Me.BtnClearLogcat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnClearLogcat.Name = "BtnClearLogcat"
        Me.BtnClearLogcat.Size = New System.Drawing.Size(27, 24)
        Me.BtnClearLogcat.Text = "Clear logcat"
        '
        'BtnScrollLogcat
        '
        Me.BtnScrollLogcat.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnScrollLogcat.Image = My.Resources.Resources.img_scroll_black
        Me.BtnScrollLogcat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnScrollLogcat.Name = "BtnScrollLogcat"
        Me.BtnScrollLogcat.Size = New System.Drawing.Size(27, 24)
        Me.BtnScrollLogcat.Text = "Scroll to the end. Clicking on a particular line stops scrolling and keeps that l" &
    "ine visible."
        '
        'ListActivities
        '
        Me.ListActivities.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListActivities.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ListActDescription, Me.ListActID})
        Me.ListActivities.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListActivities.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.ListActivities.FullRowSelect = True
        Me.ListActivities.GridLines = True
        Me.ListActivities.Location = New System.Drawing.Point(0, 0)
        Me.ListActivities.Name = "ListActivities"
        Me.ListActivities.Size = New System.Drawing.Size(816, 143)
        Me.ListActivities.TabIndex = 0
        Me.ListActivities.UseCompatibleStateImageBehavior = False
        Me.ListActivities.View = System.Windows.Forms.View.Details
        '
        'ListActDescription
        '
        Me.ListActDescription.Text = "Description"
        Me.ListActDescription.Width = 800
        '
        'ListActID
        '
        Me.ListActID.Text = "ID"
        Me.ListActID.Width = 254
        '
        'PnlBottomShortMenu
        '
        Me.PnlBottomShortMenu.BackColor = System.Drawing.Color.White
        Me.PnlBottomShortMenu.Controls.Add(Me.MenuBottom)
        Me.PnlBottomShortMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlBottomShortMenu.Location = New System.Drawing.Point(0, 0)
        Me.PnlBottomShortMenu.Name = "PnlBottomShortMenu"
        Me.PnlBottomShortMenu.Size = New System.Drawing.Size(816, 24)
        Me.PnlBottomShortMenu.TabIndex = 42
        '
        'MenuBottom
        '
        Me.MenuBottom.BackColor = System.Drawing.Color.White
        Me.MenuBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MenuBottom.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuBottom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolActivitiesList, Me.ToolLogcat, Me.ToolErrorList})
        Me.MenuBottom.Location = New System.Drawing.Point(0, 0)
        Me.MenuBottom.Name = "MenuBottom"
        Me.MenuBottom.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuBottom.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuBottom.Size = New System.Drawing.Size(816, 24)
        Me.MenuBottom.TabIndex = 26
        Me.MenuBottom.Text = "MenuStrip2"
        '
        'ToolActivitiesList
        '
        Me.ToolActivitiesList.Name = "ToolActivitiesList"
        Me.ToolActivitiesList.Size = New System.Drawing.Size(76, 20)
        Me.ToolActivitiesList.Text = "Task List"
        '
        'ToolLogcat
        '
        Me.ToolLogcat.Name = "ToolLogcat"
        Me.ToolLogcat.Size = New System.Drawing.Size(68, 20)
        Me.ToolLogcat.Text = "Logcat"
        '
        'ToolErrorList
        '
        Me.ToolErrorList.Name = "ToolErrorList"
        Me.ToolErrorList.Size = New System.Drawing.Size(81, 20)
        Me.ToolErrorList.Text = "Error List"
        Me.ToolErrorList.Visible = False
        '
        'PnlMenuStrip
        '
        Me.PnlMenuStrip.BackColor = System.Drawing.Color.White
        Me.PnlMenuStrip.Controls.Add(Me.MenuTop)
        Me.PnlMenuStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlMenuStrip.Location = New System.Drawing.Point(3, 3)
        Me.PnlMenuStrip.Name = "PnlMenuStrip"
        Me.PnlMenuStrip.Size = New System.Drawing.Size(1022, 34)
        Me.PnlMenuStrip.TabIndex = 37
        '
        'PnlContainer
        '
        Me.PnlContainer.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.PnlContainer.Controls.Add(Me.SplitContainer1)
        Me.PnlContainer.Controls.Add(Me.BottomStrip1)
        Me.PnlContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlContainer.Location = New System.Drawing.Point(3, 37)
        Me.PnlContainer.Name = "PnlContainer"
        Me.PnlContainer.Size = New System.Drawing.Size(1022, 569)
        Me.PnlContainer.TabIndex = 39
        '
        'BottomStrip1
        '
        Me.BottomStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.BottomStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BottomStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.BottomStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusBtStrip1, Me.ProgressBarBtStrip1, Me.LineColumnBtStrip1})
        Me.BottomStrip1.Location = New System.Drawing.Point(0, 544)
        Me.BottomStrip1.Name = "BottomStrip1"
        Me.BottomStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.BottomStrip1.Size = New System.Drawing.Size(1022, 25)
        Me.BottomStrip1.TabIndex = 40
        Me.BottomStrip1.Text = "ToolStrip1"
        '
        'StatusBtStrip1
        '
        Me.StatusBtStrip1.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.StatusBtStrip1.Name = "StatusBtStrip1"
        Me.StatusBtStrip1.Size = New System.Drawing.Size(50, 22)
        Me.StatusBtStrip1.Text = "Ready"
        '
        'ProgressBarBtStrip1
        '
        Me.ProgressBarBtStrip1.AutoSize = False
        Me.ProgressBarBtStrip1.Margin = New System.Windows.Forms.Padding(5, 2, 1, 1)
        Me.ProgressBarBtStrip1.Name = "ProgressBarBtStrip1"
        Me.ProgressBarBtStrip1.Size = New System.Drawing.Size(100, 16)
        Me.ProgressBarBtStrip1.Visible = False
        '
        'LineColumnBtStrip1
        '
        Me.LineColumnBtStrip1.Margin = New System.Windows.Forms.Padding(25, 1, 0, 2)
        Me.LineColumnBtStrip1.Name = "LineColumnBtStrip1"
        Me.LineColumnBtStrip1.Size = New System.Drawing.Size(28, 22)
        Me.LineColumnBtStrip1.Text = "0:0"
        Me.LineColumnBtStrip1.ToolTipText = "Go to..."
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.BackColor = System.Drawing.Color.White
        Me.FileToolStripMenuItem1.ForeColor = System.Drawing.Color.Black
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem1.Text = "File"
        '
        'Notify1
        '
        Me.Notify1.ContextMenuStrip = Me.ContextNotify
        Me.Notify1.Icon = CType(resources.GetObject("Notify1.Icon"), System.Drawing.Icon)
        Me.Notify1.Text = "StarlyCode Studio"
        '
        'AddIconDialog
        '
        Me.AddIconDialog.Filter = "Icon (*.ico)|*.ico"
        Me.AddIconDialog.Title = "Add Icon to the project"
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        '
        'SaveSheet
        '
        Me.SaveSheet.DefaultExt = "html"
        Me.SaveSheet.Filter = resources.GetString("SaveSheet.Filter")
        '
        'UpdateInterface
        '
        Me.UpdateInterface.Enabled = True
        Me.UpdateInterface.Interval = 400
        '
        'OpenProjectDialog
        '
        Me.OpenProjectDialog.Filter = "StarlyCode Solution (*.scsln)|*.scsln"
        Me.OpenProjectDialog.Title = "Select the project"
        '
        'TimerExportProject
        '
        Me.TimerExportProject.Interval = 50
        '
        'StarlyCodeIDE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1028, 609)
        Me.Controls.Add(Me.PnlContainer)
        Me.Controls.Add(Me.PnlMenuStrip)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuTop
        Me.MinimumSize = New System.Drawing.Size(680, 495)
        Me.Name = "StarlyCodeIDE"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Project - StarlyCode Studio"
        Me.MenuTop.ResumeLayout(False)
        Me.MenuTop.PerformLayout()
        Me.ContextEdit.ResumeLayout(False)
        Me.ContextExplorer.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.PnlLongMenu.ResumeLayout(False)
        Me.AdvancedPanel1.ResumeLayout(False)
        Me.PnlSidebar.ResumeLayout(False)
        Me.ContextNotify.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextTabs.ResumeLayout(False)
        Me.PnlBottomView.ResumeLayout(False)
        Me.PnlBottomLongMenu.ResumeLayout(False)
        Me.PnlLog.ResumeLayout(False)
        Me.PnlLog.PerformLayout()
        CType(Me.Logcat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripLog.ResumeLayout(False)
        Me.ToolStripLog.PerformLayout()
        Me.PnlBottomShortMenu.ResumeLayout(False)
        Me.PnlBottomShortMenu.PerformLayout()
        Me.MenuBottom.ResumeLayout(False)
        Me.MenuBottom.PerformLayout()
        Me.PnlMenuStrip.ResumeLayout(False)
        Me.PnlMenuStrip.PerformLayout()
        Me.PnlContainer.ResumeLayout(False)
        Me.PnlContainer.PerformLayout()
        Me.BottomStrip1.ResumeLayout(False)
        Me.BottomStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
