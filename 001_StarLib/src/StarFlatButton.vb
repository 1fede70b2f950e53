' A flat, borderless 34 by 34 button that is transparent until it is hovered or pressed, when it
' shows WhiteSmoke. ShowFocus feeds ShowFocusCues, so focus rectangles are drawn only while it is
' True.
Imports System.ComponentModel

Public Class StarFlatButton : Inherits Button

    Private _showFocus As Boolean = False

    <DescriptionAttribute("Determines whether the control show focus rectangles.")>
    Public Property ShowFocus As Boolean
        Get
            Return _showFocus
        End Get
        Set(ByVal Value As Boolean)
            _showFocus = Value
        End Set
    End Property

    Protected Overrides ReadOnly Property ShowFocusCues As Boolean
        Get
            Return Me.ShowFocus
        End Get
    End Property

    Sub New()
        MyBase.FlatStyle = FlatStyle.Flat
        MyBase.FlatAppearance.BorderSize = 0
        ' Alpha 1 leaves the border colour almost fully transparent, and with BorderSize 0 no
        ' border is drawn.
        MyBase.FlatAppearance.BorderColor = Color.FromArgb(1, 255, 255, 255)
        MyBase.FlatAppearance.MouseDownBackColor = Color.WhiteSmoke
        MyBase.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        MyBase.ForeColor = Color.Transparent
        MyBase.BackColor = Color.Transparent
        MyBase.Size = New Size(34, 34)
        MyBase.TabStop = False
    End Sub
End Class
