Imports System.IO

''' <summary>
''' The explorer's TreeView. With DrawMode OwnerDrawText it draws each node with the icon its name
''' calls for and its text in the theme's colour; keys, paths and everything else stay a TreeView's.
''' </summary>
Public Class AdvancedTreeView : Inherits TreeView
    ''' <summary>Whether the node text takes the dark theme's colour.</summary>
    Public Property DarkTheme As Boolean
    ''' <summary>Set by the designer; the node drawing paints rows in BackColor.</summary>
    Public Property AlternateBackColor As Color = SystemColors.Window
    ''' <summary>Set by the designer; the expand glyphs stay the TreeView's own.</summary>
    Public Property ArrowColor As Color = Color.FromArgb(200, 200, 200)

    Public Property FolderIcon As Image
    Public Property FolderOpenedIcon As Image
    Public Property FileIcon As Image
    Public Property IconHTML As Image
    Public Property IconPHP As Image
    Public Property IconCSS As Image
    Public Property IconJS As Image
    Public Property IconXML As Image
    Public Property IconSVG As Image
    Public Property IconTXT As Image
    Public Property IconConfig As Image
    Public Property IconGit As Image
    Public Property IconCSharp As Image
    Public Property IconVisualBasic As Image
    Public Property IconImages As Image
    Public Property IconFonts As Image

    ''' <summary>
    ''' The icon a node is drawn with. A name without extension is a folder, as the IDE judges it:
    ''' open when expanded, closed otherwise. Files go by extension, any other one by FileIcon.
    ''' </summary>
    Public Function NodeIcon(node As TreeNode) As Image
        Select Case Path.GetExtension(node.Text).ToLowerInvariant()
            Case String.Empty : Return If(node.IsExpanded, FolderOpenedIcon, FolderIcon)
            Case ".html", ".htm" : Return IconHTML
            Case ".php" : Return IconPHP
            Case ".css" : Return IconCSS
            Case ".js" : Return IconJS
            Case ".xml" : Return IconXML
            Case ".svg" : Return IconSVG
            Case ".txt", ".rtf" : Return IconTXT
            Case ".scres", ".scsln", ".htaccess", ".config", ".json", ".ini" : Return IconConfig
            Case ".gitignore", ".gitattributes" : Return IconGit
            Case ".cs" : Return IconCSharp
            Case ".vb" : Return IconVisualBasic
            Case ".jpg", ".jpeg", ".jpe", ".jfif", ".png", ".bmp", ".dib", ".gif", ".tif", ".tiff", ".ico" : Return IconImages
            Case ".ttf", ".otf", ".woff", ".woff2", ".eot" : Return IconFonts
        End Select
        Return FileIcon
    End Function

    ''' <summary>
    ''' Paints the node's row from its label to the right edge (a selected row as the TreeView marks
    ''' it), then the icon and, after it, the text: in the theme's colour unless selected.
    ''' </summary>
    Protected Overrides Sub OnDrawNode(e As DrawTreeNodeEventArgs)
        Dim r = e.Node.Bounds
        Dim back = BackColor, fore = StarlyProColorTable.TextColor(DarkTheme)
        If e.Node.IsSelected AndAlso Focused Then
            back = SystemColors.Highlight : fore = SystemColors.HighlightText
        ElseIf e.Node.IsSelected AndAlso Not HideSelection Then
            back = SystemColors.Control : fore = SystemColors.ControlText
        End If
        Using b As New SolidBrush(back)
            e.Graphics.FillRectangle(b, r.X, r.Y, ClientSize.Width - r.X, r.Height)
        End Using
        Dim icon = NodeIcon(e.Node)
        If icon IsNot Nothing Then e.Graphics.DrawImage(icon, r.X + 1, r.Y + (r.Height - 16) \ 2, 16, 16)
        TextRenderer.DrawText(e.Graphics, e.Node.Text, If(e.Node.NodeFont, Font), New Rectangle(r.X + 19, r.Y, ClientSize.Width, r.Height), fore, TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
        MyBase.OnDrawNode(e)
    End Sub
End Class
