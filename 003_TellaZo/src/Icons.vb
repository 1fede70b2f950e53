' Builds the small icons that an AdvancedTreeView draws next to folders and files, one per node
' kind or file category. Each call to SetTreeViewIcons makes new bitmaps from the embedded
' resources and assigns them to the tree's icon properties, so it must run before the tree shows
' nodes.
Imports StarlyCode_tools

Public Class Icons
    Public Shared Sub SetTreeViewIcons(treeView As AdvancedTreeView)
        ' Each resource is rescaled to 16 by 16 pixels whatever its stored size, so all tree rows
        ' get icons of one height.
        treeView.FolderIcon = New Bitmap(My.Resources.file_type_folder, New Size(16, 16))
        treeView.FolderOpenedIcon = New Bitmap(My.Resources.file_type_folder_opened, New Size(16, 16))
        treeView.FileIcon = New Bitmap(My.Resources.file_type_generic, New Size(16, 16))

        ' Several properties share one resource, so those file kinds look alike in the tree.
        treeView.IconHTML = New Bitmap(My.Resources.file_type_slim, New Size(16, 16))
        treeView.IconPHP = New Bitmap(My.Resources.file_type_php, New Size(16, 16))
        treeView.IconCSS = New Bitmap(My.Resources.file_type_css, New Size(16, 16))
        treeView.IconJS = New Bitmap(My.Resources.file_type_js, New Size(16, 16))
        treeView.IconXML = New Bitmap(My.Resources.file_type_slim, New Size(16, 16))
        treeView.IconSVG = New Bitmap(My.Resources.file_type_svg, New Size(16, 16))
        treeView.IconTXT = New Bitmap(My.Resources.file_type_textfile, New Size(16, 16))
        treeView.IconConfig = New Bitmap(My.Resources.file_type_default, New Size(16, 16))
        treeView.IconGit = New Bitmap(My.Resources.file_type_git, New Size(16, 16))
        treeView.IconCSharp = New Bitmap(My.Resources.file_type_csharp, New Size(16, 16))
        treeView.IconVisualBasic = New Bitmap(My.Resources.file_type_generic, New Size(16, 16))
        treeView.IconImages = New Bitmap(My.Resources.file_type_image, New Size(16, 16))
        treeView.IconFonts = New Bitmap(My.Resources.file_type_font, New Size(16, 16))
    End Sub
End Class
