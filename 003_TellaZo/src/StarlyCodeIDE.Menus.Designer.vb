Partial Class StarlyCodeIDE
    Inherits System.Windows.Forms.Form

    Friend WithEvents AddResCtxExplorer As ToolStripMenuItem
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents PnlMenuStrip As Panel
    Friend WithEvents PnlContainer As Panel
    Friend WithEvents OpenMenu1 As ToolStripMenuItem
    Friend WithEvents OpenProjectMenu1 As ToolStripMenuItem
    Friend WithEvents AddFaviconMenu1 As ToolStripMenuItem
    Friend WithEvents AddResourceMenu1 As ToolStripMenuItem
    Friend WithEvents OpenCtxExplorer As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents NewFileCtxExplorer As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As ToolStripSeparator
    Friend WithEvents NewSVGCtxExplorer As ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents OptionsMenu1 As ToolStripMenuItem
    Friend WithEvents SplitContainer2 As SplitContainer
    Friend WithEvents ToolStripSeparator22 As ToolStripSeparator
    Friend WithEvents AddActivityCtxEdit As ToolStripMenuItem
    Friend WithEvents ActivityAddCtxEdit As ToolStripMenuItem
    Friend WithEvents ActivityChangeCtxEdit As ToolStripMenuItem
    Friend WithEvents ActivityDeleteCtxEdit As ToolStripMenuItem
    Friend WithEvents ActivityHackCtxEdit As ToolStripMenuItem
    Friend WithEvents ActivityImproveCtxEdit As ToolStripMenuItem
    Friend WithEvents ActivityUndoneCtxEdit As ToolStripMenuItem
    Friend WithEvents ActivityTodoCtxEdit As ToolStripMenuItem
    Friend WithEvents NewSVGMenu1 As ToolStripMenuItem
    Friend WithEvents LanguageMenu1 As ToolStripMenuItem
    Friend WithEvents DarkThemeMenu1 As ToolStripMenuItem
    Friend WithEvents SaveAutoMenu1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As ToolStripSeparator
    Friend WithEvents WebServerMenu1 As ToolStripMenuItem
    Friend WithEvents Notify1 As NotifyIcon
    Friend WithEvents ContextNotify As ContextMenuStrip
    Friend WithEvents WebServerCtxNotify As ToolStripMenuItem
    Friend WithEvents RunReleaseCtxNotify As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator28 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator29 As ToolStripSeparator
    Friend WithEvents ExitCtxNotify As ToolStripMenuItem
    Friend WithEvents AddIconDialog As OpenFileDialog
    Friend WithEvents ViewExplorerMenu1 As ToolStripMenuItem
End Class
