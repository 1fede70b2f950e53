Partial Class StarlyCodeIDE
    Inherits System.Windows.Forms.Form

    Friend WithEvents PrivacyMenu1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator31 As ToolStripSeparator
    Friend WithEvents ContributeMenu1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator32 As ToolStripSeparator
    Friend WithEvents ListActivities As ListView
    Friend WithEvents ListActDescription As ColumnHeader
    Friend WithEvents ListActID As ColumnHeader
    Friend WithEvents PnlLongMenu As Panel
    Friend WithEvents BtnShowExplorer As StarLib.StarFlatButton
    Friend WithEvents BtnShowToolbox As StarLib.StarFlatButton
    Friend WithEvents BtnSettings As StarLib.StarFlatButton
    Friend WithEvents PnlSeparator1 As Panel
    Friend WithEvents PnlSidebar As Panel
    Friend WithEvents PnlBottomShortMenu As Panel
    Friend WithEvents MenuBottom As MenuStrip
    Friend WithEvents ToolActivitiesList As ToolStripMenuItem
    Friend WithEvents PnlBottomLongMenu As Panel
    Friend WithEvents ViewActivitiesMenu1 As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnNewProject As StarLib.StarFlatButton
    Friend WithEvents BtnSave As StarLib.StarFlatButton
    Friend WithEvents ViewToolboxMenu1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents ViewLogcatMenu1 As ToolStripMenuItem
    Friend WithEvents PnlActive As Panel
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents CopyPathCtxExplorer As ToolStripMenuItem
    Friend WithEvents CopyWebPathCtxExplorer As ToolStripMenuItem
    Private WithEvents SaveSheet As SaveFileDialog
    Private WithEvents UpdateInterface As Timer
    Friend WithEvents WindowMenu1 As ToolStripMenuItem
    Friend WithEvents SaveLayMenu1 As ToolStripMenuItem
    Friend WithEvents ApplyLayMenu1 As ToolStripMenuItem
    Friend WithEvents ContextTabs As ContextMenuStrip
    Friend WithEvents CloseAllCtxTabs As ToolStripMenuItem
    Friend WithEvents OpenProjectDialog As OpenFileDialog
    Friend WithEvents EnglishLangMenu1 As ToolStripMenuItem
    Friend WithEvents ItalianLangMenu1 As ToolStripMenuItem
    Friend WithEvents RunLocalhostMenu1 As ToolStripMenuItem
    Friend WithEvents AdvancedPanel1 As StarLib.AdvancedPanel
    Friend WithEvents ToolboxListView As ListView
    Friend WithEvents AdvPanelText As Label
End Class
