Partial Public Class NorviVexIDE
    Inherits Form

    ''' <summary>
    ''' WithEvents lets handlers bind to these fields through Handles clauses. Assigning a new
    ''' control to a field moves those handlers to it, and assigning Nothing detaches them. Renaming
    ''' a field means updating every Handles clause that names it.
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
    Friend WithEvents ExportProjectDialog As FolderBrowserDialog
    Friend WithEvents AddResxDialog As OpenFileDialog
    ''' <summary>
    ''' The edit context items have their own fields, so their Handles bindings are separate from
    ''' the Edit menu's.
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
    ''' <summary>
    ''' Private, unlike the other fields, so only code in this class's own partial files can use
    ''' this image list.
    ''' </summary>
    Private WithEvents IntSenseIMGList As ImageList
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

End Class
