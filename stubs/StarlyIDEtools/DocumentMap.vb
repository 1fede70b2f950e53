' Stand-in for the outside code editor's document map: draws the target editor's text very small.

Public Class DocumentMap : Inherits Control

    Private WithEvents targetTB As StarlyIDEtools

    Sub New()
        DoubleBuffered = True
        ResizeRedraw = True
    End Sub

    Public Property Target As StarlyIDEtools
        Get
            Return targetTB
        End Get
        Set(value As StarlyIDEtools)
            targetTB = value
            Invalidate()
        End Set
    End Property

    Private Sub TargetTB_TextChanged(sender As Object, e As EventArgs) Handles targetTB.TextChanged
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        If targetTB Is Nothing OrElse targetTB.IsDisposed Then Return
        Using f As New Font(FontFamily.GenericMonospace, 2.5F), b As New SolidBrush(ForeColor)
            e.Graphics.DrawString(targetTB.Text, f, b, ClientRectangle)
        End Using
    End Sub
End Class
