' Declares the main IDE window as a partial Form class: its menus, context menus, file and folder
' dialogs, explorer tree, tab strip, log, status and error-list controls, plus three private
' strings. Every control field is declared WithEvents, so any method in the class with a Handles
' clause naming one of them is attached to that control's events when the field is assigned and
' detached when it is replaced. The DesignerGenerated attribute marks the class as maintained by
' the Windows Forms designer, so these declarations are normally changed through the designer, not
' by hand.
Imports StarLib
Imports StarlyCode_tools
Imports StarlyIDEtoolsNS
Imports MultiTabStrip

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class StarlyCodeIDE
    Inherits Form
    ''' <summary>
    ''' Holds non-visual components; unlike the control fields it is Private and not WithEvents, so
    ''' no Handles clause can bind to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these controls directly, not just
    ''' this form; renaming one breaks both those references and every Handles clause that names it.
    ''' </summary>
    Friend WithEvents MenuTop As MenuStrip
    Friend WithEvents FileMenu1 As ToolStripMenuItem
    Friend WithEvents SaveMenu1 As ToolStripMenuItem
    Friend WithEvents ExportMenu1 As ToolStripMenuItem
    Friend WithEvents ExitMenu1 As ToolStripMenuItem
    Friend WithEvents EditMenu1 As ToolStripMenuItem
    Friend WithEvents UndoMenu1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents CopyMenu1 As ToolStripMenuItem
    Friend WithEvents PasteMenu1 As ToolStripMenuItem
    Friend WithEvents CutMenu1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ViewMenu1 As ToolStripMenuItem
    Friend WithEvents HelpMenu1 As ToolStripMenuItem
    Friend WithEvents InfoMenu1 As ToolStripMenuItem
    Friend WithEvents SelectAllMenu1 As ToolStripMenuItem
    Friend WithEvents BuildMenu1 As ToolStripMenuItem
    Friend WithEvents RunReleaseMenu1 As ToolStripMenuItem
    Friend WithEvents ProjectMenu1 As ToolStripMenuItem
    ''' <summary>
    ''' A FolderBrowserDialog, so it yields a folder path rather than a file, unlike AddResxDialog
    ''' below.
    ''' </summary>
    Friend WithEvents ExportProjectDialog As FolderBrowserDialog
    Friend WithEvents AddResxDialog As OpenFileDialog
    ''' <summary>
    ''' The ...CtxEdit items below share names with the ...Menu1 edit items; they are separate
    ''' objects, so each needs its own handler or a shared Handles list.
    ''' </summary>
    Friend WithEvents ContextEdit As ContextMenuStrip
    Friend WithEvents UndoCtxEdit As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As ToolStripSeparator
    Friend WithEvents CopyCtxEdit As ToolStripMenuItem
    Friend WithEvents PasteCtxEdit As ToolStripMenuItem
    Friend WithEvents CutCtxEdit As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As ToolStripSeparator
    Friend WithEvents SelectAllCtxEdit As ToolStripMenuItem
    Friend WithEvents NewProjectMenu1 As ToolStripMenuItem
    Friend WithEvents WebsiteMenu1 As ToolStripMenuItem
    Friend WithEvents RedoMenu1 As ToolStripMenuItem
    Friend WithEvents RedoCtxEdit As ToolStripMenuItem
    Friend WithEvents DeleteTextMenu1 As ToolStripMenuItem
    Friend WithEvents DeleteCtxEdit As ToolStripMenuItem
    Friend WithEvents NewFileMenu1 As ToolStripMenuItem
    Friend WithEvents ToolsMenu1 As ToolStripMenuItem
    Friend WithEvents ContextExplorer As ContextMenuStrip
    Friend WithEvents RenameCtxExplorer As ToolStripMenuItem
    Friend WithEvents DeleteCtxExplorer As ToolStripMenuItem
    Friend WithEvents ExpandAllCtxExplorer As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator21 As ToolStripSeparator
    Friend WithEvents ExplorerTreeView As AdvancedTreeView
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
    Friend WithEvents DocumentMap1 As DocumentMap
    ''' <summary>
    ''' Typed as MTabStrip from the imported MultiTabStrip namespace, not the standard TabControl,
    ''' despite the field name.
    ''' </summary>
    Friend WithEvents TabControl1 As MTabStrip
    Friend WithEvents PnlLog As Panel
    Friend WithEvents ToolStripLog As ToolStrip
    Friend WithEvents BtnClearLogcat As ToolStripButton
    Friend WithEvents BtnScrollLogcat As ToolStripButton
    ''' <summary>
    ''' The name Logcat is only the field name; its type is StarlyIDEtools, resolved through the
    ''' StarlyIDEtoolsNS import.
    ''' </summary>
    Friend WithEvents Logcat As StarlyIDEtools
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
    ''' <summary>
    ''' Its three ColumnHeader fields are named for description, line and position; in a
    ''' details-style ListView, sub-items fill columns by index, so column order decides where each
    ''' value shows.
    ''' </summary>
    Friend WithEvents ErrorListView As ListView
    Friend WithEvents ErrorListViewDescription As ColumnHeader
    Friend WithEvents ErrorListViewLine As ColumnHeader
    Friend WithEvents ErrorListViewPosition As ColumnHeader
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents ViewErrorListMenu1 As ToolStripMenuItem
    Friend WithEvents SampleProjectsMenu1 As ToolStripMenuItem
    ''' <summary>
    ''' Plain private strings, not WithEvents; each stays Nothing until assigned, so code that reads
    ''' them must handle Nothing.
    ''' </summary>
    Private OldLabel As String
    Private NewLabel As String
    Private PathToExport As String
End Class
