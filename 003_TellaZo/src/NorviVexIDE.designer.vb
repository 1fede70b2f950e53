Imports StarLib
Imports MultiTabStrip

Partial Public Class NorviVexIDE
    Inherits Form

    Friend WithEvents ExplorerTreeView As NorviVex_tools.AdvancedTreeView
    Friend WithEvents BtnSaveAll As StarFlatButton
    Friend WithEvents SaveAllMenu1 As ToolStripMenuItem
    Friend WithEvents ToolLogcat As ToolStripMenuItem
    Friend WithEvents UseWebServerMenu1 As ToolStripMenuItem
    Friend WithEvents GoToMenu1 As ToolStripMenuItem
    Friend WithEvents FindMenu1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents QuickSearchMenu1 As ToolStripMenuItem
    Friend WithEvents QuickReplaceMenu1 As ToolStripMenuItem
    Friend WithEvents NewFolderCtxExplorer As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents Splitter1 As Splitter
    Friend WithEvents DocumentMap1 As BraledorIDEtoolsNS.DocumentMap
    Friend WithEvents TabControl1 As MTabStrip
    Private WithEvents TimerExportProject As Timer
    Friend WithEvents PnlLog As Panel
    Friend WithEvents ToolStripLog As ToolStrip
    Friend WithEvents BtnClearLogcat As ToolStripButton
    Friend WithEvents BtnScrollLogcat As ToolStripButton
    Friend WithEvents Logcat As BraledorIDEtoolsNS.BraledorIDEtools
    Friend WithEvents OpenInExplorerCtxExplorer As ToolStripMenuItem
    Friend WithEvents CollapseAllCtxExplorer As ToolStripMenuItem
    Friend WithEvents ViewTerminalMenu1 As ToolStripMenuItem
    Friend WithEvents CloseAllTabsMenu1 As ToolStripMenuItem
    Friend WithEvents ManageLaysMenu1 As ToolStripMenuItem
    Friend WithEvents RecentProjectsMenu1 As ToolStripMenuItem
    Friend WithEvents BottomStrip1 As ToolStrip
    Friend WithEvents StatusBtStrip1 As ToolStripLabel
    Friend WithEvents ProgressBarBtStrip1 As ToolStripProgressBar
    Friend WithEvents LineColumnBtStrip1 As ToolStripLabel
    Friend WithEvents PnlBottomView As Panel
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents CodeValidatorMenu1 As ToolStripMenuItem
    Friend WithEvents ToolErrorList As ToolStripMenuItem
    Friend WithEvents ErrorListView As ListView
    Friend WithEvents ErrorListViewDescription As ColumnHeader
    Friend WithEvents ErrorListViewLine As ColumnHeader
    Friend WithEvents ErrorListViewPosition As ColumnHeader
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents ViewErrorListMenu1 As ToolStripMenuItem
    Friend WithEvents SampleProjectsMenu1 As ToolStripMenuItem
End Class
