''' <summary>
''' Paints menus and strips from a colour table, with text and arrows in the theme's colour.
''' </summary>
Public Class StarlyCodeProfessionalRenderer : Inherits ToolStripProfessionalRenderer
    Private ReadOnly darkTheme As Boolean

    ''' <param name="colors">The theme's colour table, a StarlyProColorTable.DarkColor or LightColor</param>
    ''' <param name="darkTheme">Whether the dark theme's text colour is used</param>
    Public Sub New(colors As ProfessionalColorTable, darkTheme As Boolean)
        MyBase.New(colors)
        Me.darkTheme = darkTheme
    End Sub

    ''' <summary>
    ''' Hands this renderer on to the drop-downs of the strip's items (Windows does so by itself,
    ''' Mono does not), then paints the background.
    ''' </summary>
    Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
        For Each item In e.ToolStrip.Items.OfType(Of ToolStripDropDownItem)()
            If item.HasDropDownItems AndAlso item.DropDown.Renderer IsNot Me Then item.DropDown.Renderer = Me
        Next
        MyBase.OnRenderToolStripBackground(e)
    End Sub

    ''' <summary>
    ''' Enabled items get the theme's text colour; disabled ones keep the grey they are given.
    ''' </summary>
    Protected Overrides Sub OnRenderItemText(e As ToolStripItemTextRenderEventArgs)
        If e.Item.Enabled Then e.TextColor = StarlyProColorTable.TextColor(darkTheme)
        MyBase.OnRenderItemText(e)
    End Sub

    Protected Overrides Sub OnRenderArrow(e As ToolStripArrowRenderEventArgs)
        e.ArrowColor = StarlyProColorTable.TextColor(darkTheme)
        MyBase.OnRenderArrow(e)
    End Sub
End Class
