' A borderless 200 by 28 panel that exposes a public Label field, a hover flag and two colours.
' The properties only read and write their backing fields. The constructor copies the leave colour
' into BackColor once.
Imports System.ComponentModel

Public Class AdvancedPanel : Inherits Panel

    Public LabelView As New Label()
    Private panelHoverValue As Boolean = False
    ''' <summary>
    ''' Alpha 255 makes both colours opaque, and the hover shade (245) is slightly darker than the
    ''' leave shade (250).
    ''' </summary>
    Private colorHoverValue As Color = Color.FromArgb(255, 245, 245, 245)
    Private colorLeaveValue As Color = Color.FromArgb(255, 250, 250, 250)

    Sub New()
        ' The panel starts in its leave colour.
        Me.BackColor = colorLeaveValue
        Me.BorderStyle = BorderStyle.None
        Me.Size = New Size(200, 28)
    End Sub

    <Description("Determina l'evento hover")>
    Public Property PanelHover As Boolean
        Get
            Return panelHoverValue
        End Get
        Set(value As Boolean)
            panelHoverValue = value
        End Set
    End Property

    <Description("Colore del Panel sull'evento hover")>
    Public Property ColorHover As Color
        Get
            Return colorHoverValue
        End Get
        Set(value As Color)
            colorHoverValue = value
        End Set
    End Property

    <Description("Colore del Panel sull'evento leave")>
    Public Property ColorLeave As Color
        Get
            Return colorLeaveValue
        End Get
        Set(value As Color)
            ' Assigning this after construction only updates the field, so BackColor keeps the
            ' value it already has.
            colorLeaveValue = value
        End Set
    End Property

End Class
