''' <summary>
''' The colour tables of the program's menus and strips, one for each theme.
''' </summary>
Public Class StarlyProColorTable
    ''' <summary>
    ''' The text colour of a theme, shared by the renderer and the tree view.
    ''' </summary>
    Friend Shared Function TextColor(darkTheme As Boolean) As Color
        ' Both greys sit far from their theme's strip colour: 220 reads on the dark strip of 45 to
        ' 48, and 30 reads on the light strip of 250. Three things take this value: the renderer's
        ' item text, the renderer's arrows and the tree view's node text, so one change here
        ' recolours all three.
        Return If(darkTheme, Color.FromArgb(220, 220, 220), Color.FromArgb(30, 30, 30))
    End Function

    ''' <summary>
    ''' Colours of the dark theme.
    ''' </summary>
    Public Class DarkColor : Inherits ProfessionalColorTable
        ''' <summary>
        ''' These four fields must stay declared above the properties that copy them, because
        ''' initializers run in the order they are written. A property placed before them would copy
        ''' an unset Color.Empty. drop (37) is a shade darker than back (45), which sets open
        ''' drop-downs apart from the strip.
        ''' </summary>
        Private ReadOnly back As Color = Color.FromArgb(45, 45, 48)
        Private ReadOnly drop As Color = Color.FromArgb(37, 37, 38)
        Private ReadOnly hover As Color = Color.FromArgb(62, 62, 66)
        Private ReadOnly border As Color = Color.FromArgb(70, 70, 74)

        ''' <summary>
        ''' Each gradient gets the same colour at both ends, so the professional renderer paints it
        ''' as a flat fill.
        ''' </summary>
        Public Overrides ReadOnly Property MenuStripGradientBegin As Color = back
        Public Overrides ReadOnly Property MenuStripGradientEnd As Color = back
        Public Overrides ReadOnly Property ToolStripGradientBegin As Color = back
        Public Overrides ReadOnly Property ToolStripGradientMiddle As Color = back
        Public Overrides ReadOnly Property ToolStripGradientEnd As Color = back
        ''' <summary>
        ''' A border in the strip's own colour leaves no visible edge.
        ''' </summary>
        Public Overrides ReadOnly Property ToolStripBorder As Color = back
        Public Overrides ReadOnly Property ToolStripDropDownBackground As Color = drop
        Public Overrides ReadOnly Property ImageMarginGradientBegin As Color = drop
        Public Overrides ReadOnly Property ImageMarginGradientMiddle As Color = drop
        Public Overrides ReadOnly Property ImageMarginGradientEnd As Color = drop
        Public Overrides ReadOnly Property MenuBorder As Color = border
        ''' <summary>
        ''' The outline of a highlighted item equals its fill, so the item shows as a plain block.
        ''' </summary>
        Public Overrides ReadOnly Property MenuItemBorder As Color = hover
        Public Overrides ReadOnly Property MenuItemSelected As Color = hover
        Public Overrides ReadOnly Property MenuItemSelectedGradientBegin As Color = hover
        Public Overrides ReadOnly Property MenuItemSelectedGradientEnd As Color = hover
        ''' <summary>
        ''' An opened top-level item takes the drop-down's colour, so it runs into the menu that
        ''' hangs under it.
        ''' </summary>
        Public Overrides ReadOnly Property MenuItemPressedGradientBegin As Color = drop
        Public Overrides ReadOnly Property MenuItemPressedGradientEnd As Color = drop
        Public Overrides ReadOnly Property ButtonSelectedGradientBegin As Color = hover
        Public Overrides ReadOnly Property ButtonSelectedGradientMiddle As Color = hover
        Public Overrides ReadOnly Property ButtonSelectedGradientEnd As Color = hover
        Public Overrides ReadOnly Property ButtonSelectedBorder As Color = border
        ''' <summary>
        ''' The light half of a separator matches the drop-down background, so only the
        ''' border-coloured line shows.
        ''' </summary>
        Public Overrides ReadOnly Property SeparatorDark As Color = border
        Public Overrides ReadOnly Property SeparatorLight As Color = drop
    End Class

    ''' <summary>
    ''' Colours of the light theme.
    ''' </summary>
    Public Class LightColor : Inherits ProfessionalColorTable
        ''' <summary>
        ''' These are the same four roles as in the dark table: a near-white strip, white
        ''' drop-downs, a pale blue for highlighted items and a mid grey for borders.
        ''' </summary>
        Private ReadOnly back As Color = Color.FromArgb(250, 250, 250)
        Private ReadOnly drop As Color = Color.White
        Private ReadOnly hover As Color = Color.FromArgb(229, 241, 251)
        Private ReadOnly border As Color = Color.FromArgb(204, 204, 204)

        ''' <summary>
        ''' Keep this list in step with DarkColor. A property overridden in one theme but not the
        ''' other falls back to ProfessionalColorTable's system-derived colour in that theme. The
        ''' values are fixed when the table is built, so changing the theme needs a new table and a
        ''' new renderer.
        ''' </summary>
        Public Overrides ReadOnly Property MenuStripGradientBegin As Color = back
        Public Overrides ReadOnly Property MenuStripGradientEnd As Color = back
        Public Overrides ReadOnly Property ToolStripGradientBegin As Color = back
        Public Overrides ReadOnly Property ToolStripGradientMiddle As Color = back
        Public Overrides ReadOnly Property ToolStripGradientEnd As Color = back
        Public Overrides ReadOnly Property ToolStripBorder As Color = back
        Public Overrides ReadOnly Property ToolStripDropDownBackground As Color = drop
        Public Overrides ReadOnly Property ImageMarginGradientBegin As Color = drop
        Public Overrides ReadOnly Property ImageMarginGradientMiddle As Color = drop
        Public Overrides ReadOnly Property ImageMarginGradientEnd As Color = drop
        Public Overrides ReadOnly Property MenuBorder As Color = border
        Public Overrides ReadOnly Property MenuItemBorder As Color = hover
        Public Overrides ReadOnly Property MenuItemSelected As Color = hover
        Public Overrides ReadOnly Property MenuItemSelectedGradientBegin As Color = hover
        Public Overrides ReadOnly Property MenuItemSelectedGradientEnd As Color = hover
        Public Overrides ReadOnly Property MenuItemPressedGradientBegin As Color = drop
        Public Overrides ReadOnly Property MenuItemPressedGradientEnd As Color = drop
        Public Overrides ReadOnly Property ButtonSelectedGradientBegin As Color = hover
        Public Overrides ReadOnly Property ButtonSelectedGradientMiddle As Color = hover
        Public Overrides ReadOnly Property ButtonSelectedGradientEnd As Color = hover
        Public Overrides ReadOnly Property ButtonSelectedBorder As Color = border
        Public Overrides ReadOnly Property SeparatorDark As Color = border
        Public Overrides ReadOnly Property SeparatorLight As Color = drop
    End Class
End Class
